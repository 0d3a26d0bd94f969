' Fills the Last object's drawing holders with annotation geometry and label text, derived from a
' few point-bearing holders: Holder196, Holder197, Holder367, Holder370, Holder375, Holder379, and
' Holder570 and Holder571 when InstanceHolder0152 is enabled. One plane built from three of those
' points yields the direction vectors pl2, plxyz and pl2xyz, and most later arrows and angle
' dimensions reuse them, so they must be computed first. The method then may join seven breps,
' creates arrows each paired with a rounded numeric label, draws a three-line edge chain per
' control-point group, and builds angle dimensions whose labels switch between a fixed integer
' text and a converted angle. Results are written back onto Me through SetValue or
' DrawingAttributeSetter.SetText, so any holder a skipped branch would have set keeps its earlier
' contents.
Imports Rhino
Imports Rhino.Geometry
Partial Public Class Last

    ''' <summary>
    ''' The only shared state built here is the set of locals computed first (pl2, plxyz, len,
    ''' pl2xyz). After that, each arrow/label pair and each dimension/label pair is computed from
    ''' those locals and the holders, independently of the other pairs.
    ''' </summary>
    Friend Function BuildGeometry(dok As Rhino.RhinoDoc)
        ' Rhino's three-point Plane constructor takes an origin, a point toward the X axis and a
        ' point in the XY plane. Here those are PointReader's point from Holder196, PointReader's
        ' point from Holder197, and Holder367's anchor point. Collinear points give an invalid
        ' plane, and everything derived below inherits it.
        Dim pln As New Rhino.Geometry.Plane(PointReader.Read(Holder196.GetValue(Me)), PointReader.Read(Holder197.GetValue(Me)),
                                            AnchorPointReader.Read(Holder367.GetValue(Me)))
        ' pl2 is whatever FrameVectorCalc derives from the plane. It is passed unnormalized to
        ' every arrow and to the dimensions at the Holder367, Holder370, Holder570 and Holder571
        ' anchors.
        Dim pl2 As Vector3d = FrameVectorCalc.Calculate(pln)
        ' Vector3d is a structure, so this assignment copies the value, and whatever Normalize
        ' does to plxyz leaves pl2 as computed.
        Dim plxyz As Geometry.Vector3d = pl2
        ' Only the angle dimensions at the Holder196 and Holder197 points receive this copy; all
        ' other calls get pl2.
        VectorNormalizer.Normalize(plxyz)
        ' X and Z come from the same table entry and Y from another, so len is fixed for every
        ' call and does not depend on the plane.
        Dim len As New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(21), DataTables.GetDouble(13))
        ' pl2xyz combines the plane-derived pl2 with the fixed len. It is the last argument of the
        ' point-based arrows at Holder196, Holder197 and Holder379 and the second direction of
        ' every angle dimension.
        Dim pl2xyz As Geometry.Vector3d = CrossProductCalculator.Calculate(pl2, len)
        ' The three lines of the Holder370 edge chain are kept in these locals and not written to
        ' any holder.
        Dim edgeLine1, edgeLine2, edgeLine3 As Geometry.Line

        ' The joined brep is rebuilt only when JoinSourceHolder holds something. Otherwise
        ' SelfHolder132 keeps its previous value and the seven source holders are not read.
        If JoinSourceHolder.GetValue(Me) IsNot Nothing Then
            ' VB arrays are declared by upper bound, so (n - 1) gives exactly n slots; for example
            ' n = 8 gives indices 0 to 7. A slot whose index no line below names stays Nothing
            ' when passed to the joiner.
            Dim breps(DataTables.GetInt(14) - 1) As Brep
            ' Slot indices come from table lookups, so the order of bodies handed to BrepJoiner2
            ' is set by the table, not by the order of these lines. If two lookups returned the
            ' same index, the later assignment would replace the earlier brep.
            breps(DataTables.GetInt(0)) = Holder538.GetValue(Me)
            breps(DataTables.GetInt(2)) = Holder518.GetValue(Me)
            breps(DataTables.GetInt(4)) = Holder513.GetValue(Me)
            breps(DataTables.GetInt(1)) = Holder553.GetValue(Me)
            breps(DataTables.GetInt(5)) = Holder526.GetValue(Me)
            breps(DataTables.GetInt(6)) = Holder567.GetValue(Me)
            breps(DataTables.GetInt(7)) = Holder561.GetValue(Me)
            ' Holder178 supplies the second argument to BrepJoiner2.Join, and its result replaces
            ' SelfHolder132 as a whole.
            SelfHolder132.SetValue(Me, BrepJoiner2.Join(breps, Holder178.GetValue(Me)))
        End If

        ' This arrow runs from Holder196's point to its anchor point, offset along pl2 by the
        ' scale times table entry 92. GetScale(Me) is called anew for every offset rather than
        ' cached, so each arrow uses the scale current when it is built.
        SelfHolder133.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder196.GetValue(Me)), AnchorPointReader.Read(Holder196.GetValue(Me)),
                                                               pl2, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), pl2xyz))
        ' Each label goes into the holder created alongside its arrow. The source value is passed
        ' to SingletonHolder464.Round with table int 2 as the second argument, then formatted by
        ' NumberFormatter.
        DrawingAttributeSetter.SetText(SelfHolder134.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(LeftTagSource.GetValue(Me), DataTables.GetInt(2))))
        ' Same construction at Holder197 with the offset negated, so this arrow lies on the
        ' opposite side from the Holder196 one along pl2.
        SelfHolder135.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder197.GetValue(Me)), AnchorPointReader.Read(Holder197.GetValue(Me)),
                                                               pl2, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), pl2xyz))
        ' RightTagSource labels the Holder197 arrow the same way LeftTagSource labels the
        ' Holder196 arrow.
        DrawingAttributeSetter.SetText(SelfHolder136.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(RightTagSource.GetValue(Me), DataTables.GetInt(2))))
        ' These two arrows run the other way, from anchor to point. They use the fixed len vector
        ' and an unscaled table offset instead of the scaled offset and pl2xyz, so their spacing
        ' does not follow ScaleCalculator2.
        SelfHolder137.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder196.GetValue(Me)), PointReader.Read(Holder196.GetValue(Me)),
                                                               pl2, DataTables.GetDouble(13), len))
        ' SecondTagSource feeds SelfHolder138; ThirdTagSource below feeds SelfHolder140 in the
        ' same way.
        DrawingAttributeSetter.SetText(SelfHolder138.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(SecondTagSource.GetValue(Me), DataTables.GetInt(2))))
        SelfHolder139.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder197.GetValue(Me)), PointReader.Read(Holder197.GetValue(Me)),
                                                               pl2, DataTables.GetDouble(13), len))
        DrawingAttributeSetter.SetText(SelfHolder140.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(ThirdTagSource.GetValue(Me), DataTables.GetInt(2))))
        ' Holder379 gives a point-based arrow here as well as a control-point group further down.
        ' This offset uses table entry 25 instead of 92 and is negated like the Holder197 arrow.
        SelfHolder141.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder379.GetValue(Me)), AnchorPointReader.Read(Holder379.GetValue(Me)),
                                                               pl2, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(25), pl2xyz))
        ' FifthTagSource labels the Holder379 point arrow.
        DrawingAttributeSetter.SetText(SelfHolder142.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(FifthTagSource.GetValue(Me), DataTables.GetInt(2))))

        ' This starts the Holder367 control-point group, and each endpoint is looked up afresh.
        ' ControlPointSelector picks from the holder, ControlPointFinder2 finds the entry at a
        ' table index, and ControlPointReader2 returns its location. The arrow spans indices 2 to
        ' 0, and CurveFactory2 is given the same two points in the same order. Changing an index
        ' means changing every lookup that repeats it.
        SelfHolder143.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(0))),
            pl2, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92),
            CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(2))),
                                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(0))))))
        ' Control-point labels append StringTable entry 78067 to the rounded number through
        ' TextFormatter3.Combine. The point-based labels above carry the number alone.
        DrawingAttributeSetter.SetText(SelfHolder144.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource1.GetValue(Me), DataTables.GetInt(2))),
                                                                                          StringTable.GetString(78067)))
        ' The second Holder367 arrow spans indices 1 to 4, with the same negative scaled offset as
        ' the first.
        SelfHolder145.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(4))),
            pl2, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92),
            CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(1))),
                                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(4))))))
        ' LabelSource1 to LabelSource12 follow arrow order through the groups, two per group:
        ' Holder367, Holder370, Holder375, Holder379, Holder570, Holder571.
        DrawingAttributeSetter.SetText(SelfHolder146.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource2.GetValue(Me), DataTables.GetInt(2))),
                                                                                          StringTable.GetString(78067)))
        ' Three straight edges chain the control points 0 to 2, 2 to 4 and 4 to 1. Each is
        ' converted by CurveConverter2 before storage, and the same chain is repeated for every
        ' later group.
        SelfHolder147.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(2))))))
        SelfHolder148.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(4))))))
        SelfHolder149.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder367.GetValue(Me)), DataTables.GetInt(1))))))

        ' The Holder370 group uses the same lookups as Holder367, but both arrows get a positive
        ' offset, which puts them on the opposite side along pl2.
        SelfHolder150.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(0))),
            pl2, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92),
            CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(2))),
                                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(0))))))
        ' LabelSource3 and LabelSource4 label the two Holder370 arrows.
        DrawingAttributeSetter.SetText(SelfHolder151.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource3.GetValue(Me), DataTables.GetInt(2))),
                                                                                          StringTable.GetString(78067)))
        SelfHolder152.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(4))),
            pl2, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92),
            CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(1))),
                                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(4))))))
        DrawingAttributeSetter.SetText(SelfHolder153.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource4.GetValue(Me), DataTables.GetInt(2))),
                                                                                          StringTable.GetString(78067)))
        ' The Holder370 edge chain goes into these locals rather than into SelfHolder fields.
        edgeLine1 = New Geometry.Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(0))),
                                      ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(2))))
        edgeLine2 = New Geometry.Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(2))),
                                      ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(4))))
        edgeLine3 = New Geometry.Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(4))),
                                      ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder370.GetValue(Me)), DataTables.GetInt(1))))

        ' In the Holder375 group the first arrow's offset uses table entry 83 and the second uses
        ' 92, and both are negated.
        SelfHolder154.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(0))),
            pl2, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(2))),
                                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(0))))))
        DrawingAttributeSetter.SetText(SelfHolder155.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource5.GetValue(Me), DataTables.GetInt(2))),
                                                                                          StringTable.GetString(78067)))
        SelfHolder156.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(4))),
            pl2, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92),
            CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(1))),
                                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(4))))))
        DrawingAttributeSetter.SetText(SelfHolder157.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource6.GetValue(Me), DataTables.GetInt(2))),
                                                                                          StringTable.GetString(78067)))
        ' The Holder375 edge chain is stored in SelfHolder158 to SelfHolder160.
        SelfHolder158.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(2))))))
        SelfHolder159.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(4))))))
        SelfHolder160.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder375.GetValue(Me)), DataTables.GetInt(1))))))

        ' In the Holder379 group both offsets are positive: the first from entry 92, the second
        ' from entry 83. This is the reverse pairing of the Holder375 group.
        SelfHolder161.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(0))),
            pl2, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92),
            CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(2))),
                                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(0))))))
        DrawingAttributeSetter.SetText(SelfHolder162.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource7.GetValue(Me), DataTables.GetInt(2))),
                                                                                          StringTable.GetString(78067)))
        SelfHolder163.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(4))),
            pl2, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(1))),
                                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(4))))))
        DrawingAttributeSetter.SetText(SelfHolder164.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource8.GetValue(Me), DataTables.GetInt(2))),
                                                                                          StringTable.GetString(78067)))
        ' The Holder379 edge chain is stored in SelfHolder165 to SelfHolder167.
        SelfHolder165.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(2))))))
        SelfHolder166.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(4))))))
        SelfHolder167.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder379.GetValue(Me)), DataTables.GetInt(1))))))

        ' Holder570 and Holder571 are read only while InstanceHolder0152 reports enabled.
        ' Otherwise SelfHolder168 to SelfHolder181 are not touched and keep whatever an earlier
        ' call left there.
        If InstanceHolder0152.IsEnabled(Me) Then
            ' All four arrows of the Holder570 and Holder571 groups use the negated scale times
            ' table entry 14.
            SelfHolder168.SetValue(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(0))),
                pl2, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14),
                CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(2))),
                                     ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(0))))))
            DrawingAttributeSetter.SetText(SelfHolder169.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource9.GetValue(Me), DataTables.GetInt(2))),
                                                                                              StringTable.GetString(78067)))
            SelfHolder170.SetValue(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(4))),
                pl2, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14),
                CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(1))),
                                     ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(4))))))
            DrawingAttributeSetter.SetText(SelfHolder171.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource10.GetValue(Me), DataTables.GetInt(2))),
                                                                                              StringTable.GetString(78067)))
            ' The Holder570 edge chain is stored in SelfHolder172 to SelfHolder174.
            SelfHolder172.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(0))),
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(2))))))
            SelfHolder173.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(4))))))
            SelfHolder174.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder570.GetValue(Me)), DataTables.GetInt(1))))))

            ' In the Holder571 group the curve given to CurveFactory2 runs 0 to 2 while the arrow
            ' runs 2 to 0, and the second pair likewise gives 4 to 1 against the arrow's 1 to 4.
            ' Earlier groups pass the curve in the arrow's own order, so keep that difference in
            ' mind when editing these calls.
            SelfHolder175.SetValue(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(0))),
                pl2, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14),
                CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(0))),
                                     ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(2))))))
            DrawingAttributeSetter.SetText(SelfHolder176.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource11.GetValue(Me), DataTables.GetInt(2))),
                                                                                              StringTable.GetString(78067)))
            SelfHolder177.SetValue(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(4))),
                pl2, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14),
                CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(4))),
                                     ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SelfHolder178.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(LabelSource12.GetValue(Me), DataTables.GetInt(2))),
                                                                                              StringTable.GetString(78067)))
            ' The Holder571 edge chain uses the same 0-2, 2-4, 4-1 order as the other groups.
            SelfHolder179.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(0))),
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(2))))))
            SelfHolder180.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(4))))))
            SelfHolder181.SetValue(Me, CurveConverter2.Convert(New Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder571.GetValue(Me)), DataTables.GetInt(1))))))
        End If

        ' When the first angle equals table entry 13, AngleTarget1 is set to table entry 16 before
        ' the dimension is built. The dimension and the label test that follow read AngleSource1
        ' again.
        If AngleSource1.GetValue(Me) = DataTables.GetDouble(13) Then AngleTarget1.SetValue(Me, DataTables.GetDouble(16))
        ' This angle dimension sits at Holder367's anchor point, with pl2 and pl2xyz as its
        ' directions. The scale times entry 16 and the scale times entry 14 are its sized
        ' arguments, and the angle is passed negated.
        SelfHolder182.SetValue(Me, DimensionFactory.Create(AnchorPointReader.Read(Holder367.GetValue(Me)), pl2, pl2xyz, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16),
                                                           -AngleSource1.GetValue(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14)))
        ' The test is an exact Double equality, so a value that differs from entry 16 only by
        ' rounding error takes the converted branch instead.
        If AngleSource1.GetValue(Me) = DataTables.GetDouble(16) Then
            ' Here table int 0 is formatted as an integer, so the text does not depend on the
            ' angle or on entries 31 and 32. Both branches end with StringTable entry 78065.
            DrawingAttributeSetter.SetText(SelfHolder183.GetValue(Me), TextFormatter3.Combine(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78065)))
        Else
            ' The angle is multiplied by entry 32 and then divided by entry 31 before rounding. In
            ' Double arithmetic a zero divisor gives infinity or NaN here rather than an
            ' exception.
            DrawingAttributeSetter.SetText(SelfHolder183.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(
                AngleSource1.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78065)))
        End If

        ' The second angle follows the same substitute-then-build pattern at the Holder370 anchor
        ' point.
        If AngleSource2.GetValue(Me) = DataTables.GetDouble(13) Then AngleTarget2.SetValue(Me, DataTables.GetDouble(16))
        ' Unlike the Holder367 dimension, this angle is passed as read, not negated.
        SelfHolder184.SetValue(Me, DimensionFactory.Create(AnchorPointReader.Read(Holder370.GetValue(Me)), pl2, pl2xyz, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16),
                                                           AngleSource2.GetValue(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14)))
        ' This uses the same two-form label as the first angle, with the same exact-equality test.
        If AngleSource2.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder185.GetValue(Me), TextFormatter3.Combine(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78065)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder185.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(
                AngleSource2.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78065)))
        End If

        ' The third angle is placed at Holder196's point from PointReader, not at an anchor point.
        If AngleSource3.GetValue(Me) = DataTables.GetDouble(13) Then AngleTarget3.SetValue(Me, DataTables.GetDouble(16))
        ' The Holder196 and Holder197 dimensions take the normalized plxyz as their first
        ' direction and the scale times entry 92 as their last sized argument. The anchor-based
        ' dimensions use pl2 and entry 14 instead.
        SelfHolder186.SetValue(Me, DimensionFactory.Create(PointReader.Read(Holder196.GetValue(Me)), plxyz, pl2xyz, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16),
                                                           -AngleSource3.GetValue(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92)))
        ' The label follows the same two-form rule as the other angle labels.
        If AngleSource3.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder187.GetValue(Me), TextFormatter3.Combine(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78065)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder187.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(
                AngleSource3.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78065)))
        End If

        ' The fourth angle, at Holder197's point, is passed unnegated, while the third one is
        ' negated.
        If AngleSource4.GetValue(Me) = DataTables.GetDouble(13) Then AngleTarget4.SetValue(Me, DataTables.GetDouble(16))
        ' Its sized arguments match those of the Holder196 dimension.
        SelfHolder188.SetValue(Me, DimensionFactory.Create(PointReader.Read(Holder197.GetValue(Me)), plxyz, pl2xyz, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16),
                                                           AngleSource4.GetValue(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92)))
        If AngleSource4.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder189.GetValue(Me), TextFormatter3.Combine(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78065)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder189.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(
                AngleSource4.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78065)))
        End If

        ' The fifth and sixth angle dimensions share the InstanceHolder0152 gate with the
        ' Holder570 and Holder571 arrows, so both sets are rebuilt together or both keep their
        ' earlier values.
        If InstanceHolder0152.IsEnabled(Me) Then
            ' The fifth angle sits at Holder570's anchor point and is negated like the Holder367
            ' one.
            If AngleSource5.GetValue(Me) = DataTables.GetDouble(13) Then AngleTarget5.SetValue(Me, DataTables.GetDouble(16))
            ' Its sized arguments are the same as those of the Holder367 dimension.
            SelfHolder190.SetValue(Me, DimensionFactory.Create(AnchorPointReader.Read(Holder570.GetValue(Me)), pl2, pl2xyz, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16),
                                                               -AngleSource5.GetValue(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14)))
            If AngleSource5.GetValue(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SelfHolder191.GetValue(Me), TextFormatter3.Combine(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78065)))
            Else
                DrawingAttributeSetter.SetText(SelfHolder191.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(
                    AngleSource5.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78065)))
            End If

            ' The sixth angle sits at Holder571's anchor point and is passed unnegated like the
            ' Holder370 one.
            If AngleSource6.GetValue(Me) = DataTables.GetDouble(13) Then AngleTarget6.SetValue(Me, DataTables.GetDouble(16))
            ' Its label text is written into SelfHolder193 by the branch below.
            SelfHolder192.SetValue(Me, DimensionFactory.Create(AnchorPointReader.Read(Holder571.GetValue(Me)), pl2, pl2xyz, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16),
                                                               AngleSource6.GetValue(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14)))
            If AngleSource6.GetValue(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SelfHolder193.GetValue(Me), TextFormatter3.Combine(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78065)))
            Else
                DrawingAttributeSetter.SetText(SelfHolder193.GetValue(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(
                    AngleSource6.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78065)))
            End If
        End If

    End Function


End Class
