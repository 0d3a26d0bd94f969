' Builds the dimension arrows, text labels and edge curves for a ribbon and for its mirrored
' counterpart, and sets each one's base solid, by reading curves and points from the Insert object
' and storing the results back through writer helpers. BuildRibbonSolid and
' BuildMirroredRibbonSolid follow the same order of steps. First a plane is built and its three
' axis vectors are read. Next the base brep is chosen and joined. Then an outline curve is cut by
' the plane to get a baseline, and dimensions are placed against that baseline and against control
' points of the ribbon curve. Last come the two knife-height dimensions. Only BuildRibbonSolid
' branches on a split flag, and both methods return False on every path.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect
Imports Rhino.DocObjects
Imports System.Math
Imports Rhino.Commands
Imports Rhino.Input

Partial Public Class Insert

    ''' <summary>
    ''' Every result goes through the writer and setter helpers rather than through the return
    ''' value, which is always False. Callers must read the stored dimensions, edges and base after
    ''' the call. Each curve, point and value is read from Me through the source helpers, so those
    ''' must be filled before this runs.
    ''' </summary>
    Friend Function BuildRibbonSolid(doc As RhinoDoc) As Boolean

        ' The plane built here drives everything that follows. The brep join, both plane
        ' intersections and every arrow use it, so a different origin moves all of the ribbon's
        ' dimensions together.
        Dim pln As Plane = New Plane(RibbonOriginSource.GetOrigin(Me))
        ' X is passed to every ArrowGeometryFactory.Create and DimensionFactory.Create call below,
        ' so the dimensions all share the plane's frame.
        Dim X As Vector3d = FrameVectorCalc.XAxis(pln)
        Dim Y As Vector3d = PlaneAxisGetter.YAxis(pln)
        ' Z is the direction argument for the first three arrows. The later control-point arrows
        ' get a direction from CurveFactory2.Direction instead.
        Dim Z As Vector3d = NormalCalc.ZAxis(pln)

        ' lf supplies two things below: the outline curve that is intersected with the plane, and
        ' the SingletonHolder468.Scale factor that sizes most arrow and dimension offsets.
        Dim lf As Last = SingletonHolder456.GetLast(SingletonHolder455.ActiveDoc())

        ' The base solid is replaced only when FlagEvaluator accepts the brep selection from the
        ' active document's objects. When the check fails, whatever base was stored earlier stays
        ' in place.
        If FlagEvaluator.Evaluate(BrepSelector.Select(SingletonHolder476.Objects(SingletonHolder455.ActiveDoc())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' This picks which lookup feeds the join: BrepLookup when ConditionCheck passes for
            ' the active document's Last, and FallbackBrepLookup otherwise. The two sub-branches
            ' are otherwise the same.
            If ConditionCheck.IsMet(SingletonHolder456.GetLast(SingletonHolder455.ActiveDoc())) Then
                ' Find is called twice, once to test for Nothing and once to fill the array, so it
                ' must return the same brep on both calls.
                If BrepLookup.Find(Me) IsNot Nothing Then
                    ' The array's upper bound is GetInt(2) - 1 and only the slot at GetInt(0) is
                    ' filled, so any other slots reach BrepJoiner2.Join as Nothing.
                    Dim breps(DataTables.GetInt(2) - 1) As Brep
                    breps(DataTables.GetInt(0)) = BrepLookup.Find(Me)
                    ' The joined result becomes the ribbon's base, joined with respect to the same
                    ' plane that positions the dimensions.
                    RibbonBaseSetter.SetBase(Me, BrepJoiner2.Join(breps, pln))
                Else
                    ' When no brep is found, an empty brep from EmptyBrepSource is stored as the
                    ' base, so the previous base is not left behind.
                    RibbonBaseSetter.SetBase(Me, EmptyBrepSource.Create())
                End If
            Else
                ' This is the same pattern as the BrepLookup branch, with FallbackBrepLookup as
                ' the source.
                If FallbackBrepLookup.Find(Me) IsNot Nothing Then
                    Dim breps(DataTables.GetInt(2) - 1) As Brep
                    breps(DataTables.GetInt(0)) = FallbackBrepLookup.Find(Me)
                    RibbonBaseSetter.SetBase(Me, BrepJoiner2.Join(breps, pln))
                Else
                    ' On this path too, a missing brep gives an empty base rather than leaving the
                    ' old one.
                    RibbonBaseSetter.SetBase(Me, EmptyBrepSource.Create())
                End If
            End If
        End If

        ' The cut of lf's outline curve by the plane gives the intersection events that become the
        ' two baseline ends. The code reads the events at GetInt(0) and GetInt(2) below, so the
        ' outline must cross the plane at least that many times.
        Dim ex As CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.OutlineCurve(lf), pln, DataTables.GetDouble(16))

        ' pA and pB are the baseline ends. blc is the baseline as a NURBS curve. bothfixpA is the
        ' point where the rail meets the ribbon curve. bothfixy holds a curve parameter and is
        ' reused in the split branch. bothfixpt is bothfixpA's nearest point on the baseline, and
        ' pyz is the hit point of a line parallel to world X with the plane.
        Dim pA, pB As Point3d
        Dim blc As NurbsCurve
        Dim bothfixpA As Point3d
        Dim bothfixy As Double
        Dim bothfixpt, pyz As Point3d

        ' The two intersection points are ordered by Y so that pA is always the one with the
        ' larger Y. For example, if the event at GetInt(0) has Y = 5 and the other has Y = 2, pA
        ' takes the first and pB the second. On a tie, pA takes the GetInt(2) event.
        If PointYReader2.Y(IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(0)))) > PointYReader2.Y(IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(2)))) Then
            pA = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(0)))
            pB = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(2)))
        Else
            ' This is the else case: the GetInt(2) event has the larger or equal Y, so it becomes
            ' pA.
            pA = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(2)))
            pB = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(0)))
        End If

        ' Both ends get the same vector, the plane normal scaled by ProfileSource.Offset. The
        ' baseline therefore keeps its direction and length and only shifts along the normal.
        pA = PointProjector.Project(VectorScaler3.Scale(ProfileSource.Offset(Me), NormalCalc.ZAxis(pln)), pA)
        pB = PointProjector.Project(VectorScaler3.Scale(ProfileSource.Offset(Me), NormalCalc.ZAxis(pln)), pB)

        ' The line from pA to pB is the baseline, converted so that the closest-point and
        ' evaluation helpers can work on a curve.
        Dim bsln As New Line(pA, pB)
        blc = CurveConverter2.ToNurbsCurve(bsln)
        ' bothfixpA is the first event where the sweep rail crosses the ribbon curve, using the
        ' GetDouble(21) and GetDouble(14) tolerances. The rail and curve must cross, or there is
        ' no event to read.
        bothfixpA = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(SweepSource.Rail(Me), RibbonCurveSource.GetCurve(Me), DataTables.GetDouble(21), DataTables.GetDouble(14)), DataTables.GetInt(0)))

        ' ClosestPoint writes the baseline parameter nearest bothfixpA into bothfixy through its
        ' ByRef argument, and PointAt turns it back into a point. For a baseline from (0,5,0) to
        ' (0,1,0) and bothfixpA at (2,3,0), bothfixpt is (0,3,0), and the first arrow spans 2
        ' units.
        CurveParameterFinder.ClosestPoint(blc, bothfixpA, bothfixy)
        bothfixpt = CurvePointEvaluator.PointAt(blc, bothfixy)

        ' The first arrow runs from the baseline to the rail crossing. Its offset is the raw
        ' GetDouble(13), not multiplied by the lf scale like the other arrows.
        RibbonDim1Writer.Write(Me, ArrowGeometryFactory.Create(bothfixpt, bothfixpA, X, DataTables.GetDouble(13), Z))
        ' Each label is RibbonValue1 rounded to GetInt(2) digits and formatted, with no suffix.
        ' The stored arrow is read back through RibbonDim1Reader, so the Write must come first.
        DrawingAttributeSetter.SetText(RibbonDim1Reader.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(RibbonValue1.Read(Me), DataTables.GetInt(2))))

        ' The second arrow joins the ribbon curve's start to pA, the higher baseline end, offset
        ' by the lf scale times GetDouble(263).
        RibbonDim2Writer.Write(Me, ArrowGeometryFactory.Create(AnchorPointReader.StartPoint(RibbonCurveSource.GetCurve(Me)), pA, X, SingletonHolder468.Scale(lf) * DataTables.GetDouble(263), Z))
        DrawingAttributeSetter.SetText(RibbonDim2Reader.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(RibbonValue2.Read(Me), DataTables.GetInt(2))))

        ' The third arrow mirrors the second one: it joins the curve's end to pB and uses the
        ' negated offset factor.
        RibbonDim3Writer.Write(Me, ArrowGeometryFactory.Create(PointReader.EndPoint(RibbonCurveSource.GetCurve(Me)), pB, X, -SingletonHolder468.Scale(lf) * DataTables.GetDouble(263), Z))
        DrawingAttributeSetter.SetText(RibbonDim3Reader.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(RibbonValue3.Read(Me), DataTables.GetInt(2))))

        ' yline runs parallel to world X at bothfixpA's Z height, from x = GetDouble(51) to x =
        ' GetDouble(20), with y fixed at GetDouble(13). Its crossing with the plane gives pyz, so
        ' the plane must cross that segment.
        Dim yline As New Line(DataTables.GetDouble(51), DataTables.GetDouble(13), CoordinateZ.Z(bothfixpA), DataTables.GetDouble(20), DataTables.GetDouble(13), CoordinateZ.Z(bothfixpA))
        pyz = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(CurvePlaneIntersector.Intersect(CurveConverter2.ToNurbsCurve(yline), pln, DataTables.GetDouble(16)), DataTables.GetInt(0)))

        ' The fourth arrow joins the rail crossing to pyz, using Y as its direction instead of Z.
        RibbonDim4Writer.Write(Me, ArrowGeometryFactory.Create(bothfixpA, pyz, X, SingletonHolder468.Scale(lf) * DataTables.GetDouble(92), Y))
        DrawingAttributeSetter.SetText(RibbonDim4Reader.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(RibbonValue4.Read(Me), DataTables.GetInt(2))))

        ' The flag is mapped to 1 or 0 and compared with GetInt(0). The matching case draws two
        ' control-point dimensions and three edges. The other case adds a perpendicular foot
        ' point, two more dimensions and a fourth edge.
        If If(RibbonSplitFlag.Read(Me), 1, 0) = DataTables.GetInt(0) Then

            ' Every control point is read again from RibbonCurveSource for each use. The arrow's
            ' direction comes from CurveFactory2.Direction on the same pair of points, so it
            ' follows that span.
            RibbonDim5Writer.Write(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                X,
                -SingletonHolder468.Scale(lf) * DataTables.GetDouble(10),
                CurveFactory2.Direction(
                    ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                    ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
            ' Control-point dimensions append StringTable entry 94744 to the rounded value. The
            ' knife dimensions use 94750 instead.
            DrawingAttributeSetter.SetText(RibbonDim5Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(RibbonValue5.Read(Me), DataTables.GetInt(2))), StringTable.Get(94744)))

            ' This arrow measures the span between the control points selected by GetInt(6) and
            ' GetInt(7), with the same negated offset as the previous one.
            RibbonDim6Writer.Write(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
                X,
                -SingletonHolder468.Scale(lf) * DataTables.GetDouble(10),
                CurveFactory2.Direction(
                    ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                    ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))
            DrawingAttributeSetter.SetText(RibbonDim6Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(RibbonValue6.Read(Me), DataTables.GetInt(2))), StringTable.Get(94744)))

            ' The three edges chain the control points selected by GetInt(1), GetInt(5), GetInt(6)
            ' and GetInt(7) in that order, so each edge starts where the previous one ends.
            RibbonEdge1Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))

            RibbonEdge2Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))))))

            RibbonEdge3Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))

        Else

            ' edgeCurve is a helper line through the GetInt(5) and GetInt(7) control points. It is
            ' only used to find where the GetInt(6) point lands on that line.
            Dim edgeCurve As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7)))))
            ' bothfixy is overwritten here. That is harmless because bothfixpt was already
            ' computed from it above. edgePt is the GetInt(6) point's nearest point on edgeCurve.
            CurveParameterFinder.ClosestPoint(edgeCurve, ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))), bothfixy)
            Dim edgePt As Point3d = CurvePointEvaluator.PointAt(edgeCurve, bothfixy)

            ' This is the same first control-point arrow as in the other case, GetInt(1) to
            ' GetInt(5).
            RibbonDim5Writer.Write(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                X,
                -SingletonHolder468.Scale(lf) * DataTables.GetDouble(10),
                CurveFactory2.Direction(
                    ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                    ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
            DrawingAttributeSetter.SetText(RibbonDim5Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(RibbonValue5.Read(Me), DataTables.GetInt(2))), StringTable.Get(94744)))

            ' In this case the second arrow spans GetInt(7) to GetInt(14) instead of GetInt(6) to
            ' GetInt(7).
            RibbonDim6Writer.Write(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(14))),
                X,
                -SingletonHolder468.Scale(lf) * DataTables.GetDouble(10),
                CurveFactory2.Direction(
                    ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
                    ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(14))))))
            DrawingAttributeSetter.SetText(RibbonDim6Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(RibbonValue6.Read(Me), DataTables.GetInt(2))), StringTable.Get(94744)))

            ' The seventh arrow joins the GetInt(5) point to edgePt with a positive offset of the
            ' scale times GetDouble(92). Its direction is taken from edgePt toward the GetInt(5)
            ' point.
            RibbonDim7Writer.Write(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                edgePt,
                X,
                SingletonHolder468.Scale(lf) * DataTables.GetDouble(92),
                CurveFactory2.Direction(
                    edgePt,
                    ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
            DrawingAttributeSetter.SetText(RibbonDim7Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(RibbonValue7.Read(Me), DataTables.GetInt(2))), StringTable.Get(94744)))

            ' The eighth arrow joins the GetInt(6) point to edgePt, the perpendicular drop from
            ' that point onto the GetInt(5)–GetInt(7) line. It uses the negated offset factor
            ' GetDouble(13).
            RibbonDim8Writer.Write(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                edgePt,
                X,
                -SingletonHolder468.Scale(lf) * DataTables.GetDouble(13),
                CurveFactory2.Direction(
                    ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                    edgePt)))
            DrawingAttributeSetter.SetText(RibbonDim8Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(RibbonValue8.Read(Me), DataTables.GetInt(2))), StringTable.Get(94744)))

            ' The first three edges match the other case. Edge4 then extends the chain from
            ' GetInt(7) to GetInt(14), matching the span the second arrow measures in this case.
            RibbonEdge1Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))

            RibbonEdge2Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))))))

            RibbonEdge3Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))

            RibbonEdge4Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(14))))))

        End If

        ' The next steps run whatever the split flag is: dimensions 9 and 10 and edges 5 to 7 over
        ' the GetInt(0), GetInt(2), GetInt(4) and GetInt(1) control points.
        RibbonDim9Writer.Write(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            X,
            -SingletonHolder468.Scale(lf) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))
        DrawingAttributeSetter.SetText(RibbonDim9Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(RibbonValue9.Read(Me), DataTables.GetInt(2))), StringTable.Get(94744)))

        ' Dimension 10 measures the span from the GetInt(0) point to the GetInt(2) point, which is
        ' also the first link of the second edge chain.
        RibbonDim10Writer.Write(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            X,
            -SingletonHolder468.Scale(lf) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))
        DrawingAttributeSetter.SetText(RibbonDim10Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(RibbonValue10.Read(Me), DataTables.GetInt(2))), StringTable.Get(94744)))

        ' Edges 5 to 7 chain GetInt(0), GetInt(2), GetInt(4) and GetInt(1). The chain ends at the
        ' point where Edge1 starts, so the two edge sets join there.
        RibbonEdge5Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))

        RibbonEdge6Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(4))))))

        RibbonEdge7Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(RibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))

        ' A stored knife height equal to GetDouble(13) is replaced by GetDouble(16) before the
        ' dimension is built. The dimension and the label test below then both see the replaced
        ' value.
        If RibbonKnifeHeightReader.Read(Me) = DataTables.GetDouble(13) Then RibbonKnifeHeightWriter.Write(Me, DataTables.GetDouble(16))
        ' The knife dimension starts at the ribbon curve's start. It uses Y as its second axis and
        ' the stored height as its measured length, with an offset of the scale times
        ' GetDouble(16) and a size of the scale divided by GetDouble(23).
        RibbonKnifeDimWriter.Write(Me, DimensionFactory.Create(AnchorPointReader.StartPoint(RibbonCurveSource.GetCurve(Me)), X, Y, SingletonHolder468.Scale(lf) * DataTables.GetDouble(16), RibbonKnifeHeightReader.Read(Me), SingletonHolder468.Scale(lf) / DataTables.GetDouble(23)))
        If RibbonKnifeHeightReader.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(RibbonKnifeDimReader.Read(Me), TextFormatter3.Combine(IntFormatter.Format(DataTables.GetInt(0)), StringTable.Get(94750)))
        Else
            ' Any other height h is labelled as h × GetDouble(32) / GetDouble(31), rounded to
            ' GetInt(2) digits, followed by StringTable entry 94750.
            DrawingAttributeSetter.SetText(RibbonKnifeDimReader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(RibbonKnifeHeightReader.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.Get(94750)))
        End If

        ' The head knife follows the same replace-then-dimension order as the knife above.
        If RibbonHeadKnifeHeightReader.Read(Me) = DataTables.GetDouble(13) Then RibbonHeadKnifeHeightWriter.Write(Me, DataTables.GetDouble(16))
        ' The head knife dimension starts at the curve's end, with Y reversed by
        ' VectorUnitizer.Opposite and the height negated. This measures from the other end of the
        ' curve, using the same offset and size as the knife dimension.
        RibbonHeadKnifeDimWriter.Write(Me, DimensionFactory.Create(PointReader.EndPoint(RibbonCurveSource.GetCurve(Me)), X, VectorUnitizer.Opposite(Y), SingletonHolder468.Scale(lf) * DataTables.GetDouble(16), -RibbonHeadKnifeHeightReader.Read(Me), SingletonHolder468.Scale(lf) / DataTables.GetDouble(23)))
        If RibbonHeadKnifeHeightReader.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(RibbonHeadKnifeDimReader.Read(Me), TextFormatter3.Combine(IntFormatter.Format(DataTables.GetInt(0)), StringTable.Get(94750)))
        Else
            DrawingAttributeSetter.SetText(RibbonHeadKnifeDimReader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(RibbonHeadKnifeHeightReader.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.Get(94750)))
        End If

        ' The method returns False on every path. Success or failure of the intersections is not
        ' reported, and a missing intersection event fails in the helper calls above instead.
        Return False

    End Function

    ''' <summary>
    ''' This runs the same sequence on the mirrored ribbon's origin, curve, values and writers, with
    ''' two differences. It has no split-flag branch, so the Dim7, Dim8 and Edge4 equivalents are
    ''' never produced. Its labels use StringTable entries 94749 and 94739.
    ''' </summary>
    Friend Function BuildMirroredRibbonSolid(doc As RhinoDoc) As Boolean

        ' The plane comes from MirroredRibbonOriginSource, so every intersection and arrow below
        ' is placed in the mirrored frame.
        Dim pln As Plane = New Plane(MirroredRibbonOriginSource.GetOrigin(Me))
        Dim X As Vector3d = FrameVectorCalc.XAxis(pln)
        Dim Y As Vector3d = PlaneAxisGetter.YAxis(pln)
        Dim Z As Vector3d = NormalCalc.ZAxis(pln)

        Dim lf As Last = SingletonHolder456.GetLast(SingletonHolder455.ActiveDoc())

        ' This is the same accept check and BrepLookup-or-FallbackBrepLookup choice as in
        ' BuildRibbonSolid. Only the result goes to MirroredRibbonBaseSetter.
        If FlagEvaluator.Evaluate(BrepSelector.Select(SingletonHolder476.Objects(SingletonHolder455.ActiveDoc())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            If ConditionCheck.IsMet(SingletonHolder456.GetLast(SingletonHolder455.ActiveDoc())) Then
                If BrepLookup.Find(Me) IsNot Nothing Then
                    ' As before, only the GetInt(0) slot of the array is filled before the join.
                    Dim breps(DataTables.GetInt(2) - 1) As Brep
                    breps(DataTables.GetInt(0)) = BrepLookup.Find(Me)
                    MirroredRibbonBaseSetter.SetBase(Me, BrepJoiner2.Join(breps, pln))
                Else
                    ' An empty brep is stored when no brep is found, replacing the earlier
                    ' mirrored base.
                    MirroredRibbonBaseSetter.SetBase(Me, EmptyBrepSource.Create())
                End If
            Else
                If FallbackBrepLookup.Find(Me) IsNot Nothing Then
                    Dim breps(DataTables.GetInt(2) - 1) As Brep
                    breps(DataTables.GetInt(0)) = FallbackBrepLookup.Find(Me)
                    MirroredRibbonBaseSetter.SetBase(Me, BrepJoiner2.Join(breps, pln))
                Else
                    MirroredRibbonBaseSetter.SetBase(Me, EmptyBrepSource.Create())
                End If
            End If
        End If

        ' The mirrored plane cuts the same outline curve from lf, so both ribbons get their
        ' baselines from one shared outline.
        Dim ex As CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.OutlineCurve(lf), pln, DataTables.GetDouble(16))

        Dim pA, pB As Point3d
        Dim blc As NurbsCurve
        Dim bothfixpA As Point3d
        Dim bothfixy As Double
        Dim bothfixpt, pyz As Point3d

        ' The same ordering rule applies: pA is the intersection point with the larger Y, and pB
        ' takes the GetInt(0) event on a tie.
        If PointYReader2.Y(IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(0)))) > PointYReader2.Y(IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(2)))) Then
            pA = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(0)))
            pB = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(2)))
        Else
            pA = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(2)))
            pB = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(ex, DataTables.GetInt(0)))
        End If

        ' Both ends move by the normal scaled by ProfileSource.Offset, the same offset the
        ' unmirrored ribbon uses.
        pA = PointProjector.Project(VectorScaler3.Scale(ProfileSource.Offset(Me), NormalCalc.ZAxis(pln)), pA)
        pB = PointProjector.Project(VectorScaler3.Scale(ProfileSource.Offset(Me), NormalCalc.ZAxis(pln)), pB)

        Dim bsln As New Line(pA, pB)
        blc = CurveConverter2.ToNurbsCurve(bsln)
        ' This crossing uses the same sweep rail as BuildRibbonSolid, but against the mirrored
        ' ribbon curve.
        bothfixpA = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(SweepSource.Rail(Me), MirroredRibbonCurveSource.GetCurve(Me), DataTables.GetDouble(21), DataTables.GetDouble(14)), DataTables.GetInt(0)))

        ' The nearest baseline point to the mirrored rail crossing becomes bothfixpt, which
        ' anchors the first mirrored arrow.
        CurveParameterFinder.ClosestPoint(blc, bothfixpA, bothfixy)
        bothfixpt = CurvePointEvaluator.PointAt(blc, bothfixy)

        ' As in the unmirrored method, the first arrow's offset is the unscaled GetDouble(13).
        MirroredRibbonDim1Writer.Write(Me, ArrowGeometryFactory.Create(bothfixpt, bothfixpA, X, DataTables.GetDouble(13), Z))
        DrawingAttributeSetter.SetText(MirroredRibbonDim1Reader.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(MirroredRibbonValue1.Read(Me), DataTables.GetInt(2))))

        ' These two arrows join the mirrored curve's start to pA and its end to pB, with opposite
        ' signs of the GetDouble(263) offset.
        MirroredRibbonDim2Writer.Write(Me, ArrowGeometryFactory.Create(AnchorPointReader.StartPoint(MirroredRibbonCurveSource.GetCurve(Me)), pA, X, SingletonHolder468.Scale(lf) * DataTables.GetDouble(263), Z))
        DrawingAttributeSetter.SetText(MirroredRibbonDim2Reader.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(MirroredRibbonValue2.Read(Me), DataTables.GetInt(2))))

        MirroredRibbonDim3Writer.Write(Me, ArrowGeometryFactory.Create(PointReader.EndPoint(MirroredRibbonCurveSource.GetCurve(Me)), pB, X, -SingletonHolder468.Scale(lf) * DataTables.GetDouble(263), Z))
        DrawingAttributeSetter.SetText(MirroredRibbonDim3Reader.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(MirroredRibbonValue3.Read(Me), DataTables.GetInt(2))))

        ' The yline is built the same way, at the mirrored rail crossing's Z, and is cut by the
        ' mirrored plane to give pyz.
        Dim yline As New Line(DataTables.GetDouble(51), DataTables.GetDouble(13), CoordinateZ.Z(bothfixpA), DataTables.GetDouble(20), DataTables.GetDouble(13), CoordinateZ.Z(bothfixpA))
        pyz = IntersectionPointReader.PointA(CurveIntersectionAccess.GetEvent(CurvePlaneIntersector.Intersect(CurveConverter2.ToNurbsCurve(yline), pln, DataTables.GetDouble(16)), DataTables.GetInt(0)))

        MirroredRibbonDim4Writer.Write(Me, ArrowGeometryFactory.Create(bothfixpA, pyz, X, SingletonHolder468.Scale(lf) * DataTables.GetDouble(92), Y))
        DrawingAttributeSetter.SetText(MirroredRibbonDim4Reader.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(MirroredRibbonValue4.Read(Me), DataTables.GetInt(2))))

        ' The mirrored control-point dimensions always use the GetInt(1)–GetInt(5) and
        ' GetInt(6)–GetInt(7) spans.
        MirroredRibbonDim5Writer.Write(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
            X,
            -SingletonHolder468.Scale(lf) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
        ' Mirrored control-point labels append StringTable entry 94749 instead of 94744.
        DrawingAttributeSetter.SetText(MirroredRibbonDim5Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(MirroredRibbonValue5.Read(Me), DataTables.GetInt(2))), StringTable.Get(94749)))

        MirroredRibbonDim6Writer.Write(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
            X,
            -SingletonHolder468.Scale(lf) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))
        DrawingAttributeSetter.SetText(MirroredRibbonDim6Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(MirroredRibbonValue6.Read(Me), DataTables.GetInt(2))), StringTable.Get(94749)))

        ' Three edges chain GetInt(1), GetInt(5), GetInt(6) and GetInt(7), as in the matching case
        ' of the split flag in BuildRibbonSolid.
        MirroredRibbonEdge1Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))

        MirroredRibbonEdge2Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))))))

        MirroredRibbonEdge3Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))

        ' Dimensions 9 and 10 and edges 5 to 7 use the same control-point pairs as the unmirrored
        ' ribbon.
        MirroredRibbonDim9Writer.Write(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            X,
            -SingletonHolder468.Scale(lf) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))
        DrawingAttributeSetter.SetText(MirroredRibbonDim9Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(MirroredRibbonValue9.Read(Me), DataTables.GetInt(2))), StringTable.Get(94749)))

        MirroredRibbonDim10Writer.Write(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            X,
            -SingletonHolder468.Scale(lf) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
                ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))
        DrawingAttributeSetter.SetText(MirroredRibbonDim10Reader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(MirroredRibbonValue10.Read(Me), DataTables.GetInt(2))), StringTable.Get(94749)))

        ' This second chain ends at the GetInt(1) point, where MirroredRibbonEdge1 begins.
        MirroredRibbonEdge5Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))

        MirroredRibbonEdge6Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(4))))))

        MirroredRibbonEdge7Writer.Write(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.Location(ControlPointFinder2.GetPoint(ControlPointSelector.Points(MirroredRibbonCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))

        ' A stored height equal to GetDouble(13) is first replaced by GetDouble(16). The mirrored
        ' knife dimension and label then use the stored value.
        If MirroredRibbonKnifeHeightReader.Read(Me) = DataTables.GetDouble(13) Then MirroredRibbonKnifeHeightWriter.Write(Me, DataTables.GetDouble(16))
        MirroredRibbonKnifeDimWriter.Write(Me, DimensionFactory.Create(AnchorPointReader.StartPoint(MirroredRibbonCurveSource.GetCurve(Me)), X, Y, SingletonHolder468.Scale(lf) * DataTables.GetDouble(16), MirroredRibbonKnifeHeightReader.Read(Me), SingletonHolder468.Scale(lf) / DataTables.GetDouble(23)))
        If MirroredRibbonKnifeHeightReader.Read(Me) = DataTables.GetDouble(16) Then
            ' Mirrored knife labels append StringTable entry 94739 instead of 94750. The integer
            ' case uses GetInt(0) as before.
            DrawingAttributeSetter.SetText(MirroredRibbonKnifeDimReader.Read(Me), TextFormatter3.Combine(IntFormatter.Format(DataTables.GetInt(0)), StringTable.Get(94739)))
        Else
            DrawingAttributeSetter.SetText(MirroredRibbonKnifeDimReader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(MirroredRibbonKnifeHeightReader.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.Get(94739)))
        End If

        ' The mirrored head knife uses the curve end, the reversed Y axis and the negated height,
        ' as in the unmirrored method.
        If MirroredRibbonHeadKnifeHeightReader.Read(Me) = DataTables.GetDouble(13) Then MirroredRibbonHeadKnifeHeightWriter.Write(Me, DataTables.GetDouble(16))
        MirroredRibbonHeadKnifeDimWriter.Write(Me, DimensionFactory.Create(PointReader.EndPoint(MirroredRibbonCurveSource.GetCurve(Me)), X, VectorUnitizer.Opposite(Y), SingletonHolder468.Scale(lf) * DataTables.GetDouble(16), -MirroredRibbonHeadKnifeHeightReader.Read(Me), SingletonHolder468.Scale(lf) / DataTables.GetDouble(23)))
        If MirroredRibbonHeadKnifeHeightReader.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(MirroredRibbonHeadKnifeDimReader.Read(Me), TextFormatter3.Combine(IntFormatter.Format(DataTables.GetInt(0)), StringTable.Get(94739)))
        Else
            DrawingAttributeSetter.SetText(MirroredRibbonHeadKnifeDimReader.Read(Me), TextFormatter3.Combine(NumberFormatter.Format(SingletonHolder464.Round(MirroredRibbonHeadKnifeHeightReader.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.Get(94739)))
        End If

        ' As with BuildRibbonSolid, every path returns False, and callers read the results from
        ' the mirrored writers.
        Return False

    End Function

End Class
