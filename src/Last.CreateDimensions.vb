' Builds every leader, box, line, dimension and text annotation for a Last instance from its held
' points and curves, and stores each result through a writer that takes Me. Each annotation is
' made in two steps: first the geometry is built and written, then the label text is set through
' DrawingAttributeSetter from a rounded value. The plane pln and the vector n are made once at the
' top and passed to every factory call. Points come from one table of holders and numbers from
' DataTables, so the same table entry can act as a control-point index in one place and a rounding
' digit count in another. The type-dependent middle section and the closing distance dimensions
' both branch on DimensionTypeReader.
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino

Partial Public Class Last

    ''' <summary>
    ''' Takes doc only to reach its dimension style for the AnnotationFactory calls; all other
    ''' inputs are read from Me through the holder and reader objects.
    ''' </summary>
    Friend Function CreateDimensions(doc As RhinoDoc) As Object

        ' No other line assigns the function name, so the call returns Nothing unless a step
        ' throws; callers get the results only through the writers.
        CreateDimensions = Nothing

        ' pln is the plane handed to every AnnotationFactory.Create call below, so all linear, arc
        ' and text-leader annotations share it.
        Dim pln As Plane = PlaneFactory2.Create()
        Dim v As Vector3d = PlaneAxisGetter.GetAxis(pln)
        ' n is built from table entries and goes unchanged into every ArrowGeometryFactory and
        ' DimensionFactory call, so editing these entries moves every leader and dimension
        ' together.
        Dim n As New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))
        Dim EV1 As Point3d
        Dim xP1 As Point3d
        Dim xP2 As Point3d
        Dim dimPt As Point3d
        Dim p As Point3d
        Dim p1 As Point3d
        ' crvParam is filled by CurveParameterFinder.Find near the end and reused by the second
        ' Find call, so it enters that call still holding the first call's value.
        Dim crvParam As Double
        Dim vdirect As Vector3d

        ' EV1 takes X and Y from the holder's anchor point but Z from its other point, so the
        ' leader end lies level with its start. For example, an anchor at (4, 9, 0) and a point at
        ' (1, 2, 7) give EV1 = (4, 9, 7).
        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder101.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder101.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder101.GetValue(Me))))
        ' EV1 has to be set before this call because it serves both as the arrow end and as one
        ' input to the direction vector. The arrow size is the instance scale times table entry
        ' 83.
        FirstLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder101.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.Read(Holder101.GetValue(Me))), VectorFromPointFactory.Create(EV1))))
        ' Label text is the held value rounded to DataTables.GetInt(2) places and then formatted.
        ' Every leader label below uses that same digit count.
        DrawingAttributeSetter.SetText(FirstLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(FirstTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder196.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder196.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder196.GetValue(Me))))
        ' VectorBuilder.Build receives its two vectors in reverse order here compared with the
        ' first block. The order changes from block to block through the fifteen leaders and has
        ' to be kept per block.
        SecondLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder196.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(EV1), VectorFromPointFactory.Create(PointReader.Read(Holder196.GetValue(Me))))))
        DrawingAttributeSetter.SetText(SecondLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(SecondTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder197.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder197.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder197.GetValue(Me))))
        ThirdLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder197.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.Read(Holder197.GetValue(Me))), VectorFromPointFactory.Create(EV1))))
        DrawingAttributeSetter.SetText(ThirdLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(ThirdTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder202.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder202.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder202.GetValue(Me))))
        FourthLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder202.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(EV1), VectorFromPointFactory.Create(PointReader.Read(Holder202.GetValue(Me))))))
        DrawingAttributeSetter.SetText(FourthLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(FourthTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder204.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder204.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder204.GetValue(Me))))
        FifthLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder204.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.Read(Holder204.GetValue(Me))), VectorFromPointFactory.Create(EV1))))
        DrawingAttributeSetter.SetText(FifthLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(FifthTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder125.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder125.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder125.GetValue(Me))))
        SixthLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder125.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(EV1), VectorFromPointFactory.Create(PointReader.Read(Holder125.GetValue(Me))))))
        ' The sixth label takes its number from ArrowStyleReaderA, not from a tag source named
        ' like the other blocks, so its text follows that reader.
        DrawingAttributeSetter.SetText(SixthLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(ArrowStyleReaderA.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder128.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder128.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder128.GetValue(Me))))
        SeventhLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder128.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.Read(Holder128.GetValue(Me))), VectorFromPointFactory.Create(EV1))))
        DrawingAttributeSetter.SetText(SeventhLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(SeventhTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder214.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder214.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder214.GetValue(Me))))
        EighthLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder214.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(EV1), VectorFromPointFactory.Create(PointReader.Read(Holder214.GetValue(Me))))))
        DrawingAttributeSetter.SetText(EighthLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(EighthTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder216.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder216.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder216.GetValue(Me))))
        NinthLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder216.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.Read(Holder216.GetValue(Me))), VectorFromPointFactory.Create(EV1))))
        DrawingAttributeSetter.SetText(NinthLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(NinthTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder218.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder218.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder218.GetValue(Me))))
        TenthLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder218.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(EV1), VectorFromPointFactory.Create(PointReader.Read(Holder218.GetValue(Me))))))
        DrawingAttributeSetter.SetText(TenthLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(TenthTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder222.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder222.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder222.GetValue(Me))))
        EleventhLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder222.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.Read(Holder222.GetValue(Me))), VectorFromPointFactory.Create(EV1))))
        DrawingAttributeSetter.SetText(EleventhLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(EleventhTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder154.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder154.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder154.GetValue(Me))))
        TwelfthLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder154.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.Read(Holder154.GetValue(Me))), VectorFromPointFactory.Create(EV1))))
        DrawingAttributeSetter.SetText(TwelfthLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(TwelfthTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder148.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder148.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder148.GetValue(Me))))
        ThirteenthLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder148.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.Read(Holder148.GetValue(Me))), VectorFromPointFactory.Create(EV1))))
        DrawingAttributeSetter.SetText(ThirteenthLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(ThirteenthTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder435.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder435.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder435.GetValue(Me))))
        FourteenthLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder435.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(EV1), VectorFromPointFactory.Create(PointReader.Read(Holder435.GetValue(Me))))))
        DrawingAttributeSetter.SetText(FourteenthLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(FourteenthTagSource.GetValue(Me), DataTables.GetInt(2))))

        EV1 = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder437.GetValue(Me))), PointYReader2.Read(AnchorPointReader.Read(Holder437.GetValue(Me))), CoordinateZ.Read(PointReader.Read(Holder437.GetValue(Me))))
        FifteenthLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder437.GetValue(Me)), EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83),
            VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.Read(Holder437.GetValue(Me))), VectorFromPointFactory.Create(EV1))))
        DrawingAttributeSetter.SetText(FifteenthLeaderKeyResolver.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(FifteenthTagSource.GetValue(Me), DataTables.GetInt(2))))

        ' Both box ends are control points of the Holder243 curve, picked by indices from
        ' DataTables. The entry GetInt(2) used as an index here is the same one used elsewhere as
        ' the rounding digit count.
        xP1 = ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder243.GetValue(Me)), DataTables.GetInt(2)))
        xP2 = ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder243.GetValue(Me)), DataTables.GetInt(0)))
        ' The box corner mixes the two points, taking X and Y from xP2 and Z from xP1. With xP1 =
        ' (0, 0, 3) and xP2 = (5, 2, 0) the corner is (5, 2, 3).
        EV1 = New Point3d(PointXReader2.Read(xP2), PointYReader2.Read(xP2), CoordinateZ.Read(xP1))
        ' Box leaders are sized by table entry 92 instead of 83, and their curve runs from the
        ' corner EV1 back to xP1.
        FirstBoxLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(xP1, EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(EV1, xP1)))
        ' Box labels append StringTable entry 78174 after the rounded number; the concatenation
        ' order puts the number first.
        DrawingAttributeSetter.SetText(BoxKeyResolver.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(BoxTagSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78174)))

        ' The second box pairs control points GetInt(1) and GetInt(4) and otherwise repeats the
        ' first box's steps.
        xP1 = ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder243.GetValue(Me)), DataTables.GetInt(1)))
        xP2 = ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder243.GetValue(Me)), DataTables.GetInt(4)))
        EV1 = New Point3d(PointXReader2.Read(xP2), PointYReader2.Read(xP2), CoordinateZ.Read(xP1))
        SecondBoxLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(xP1, EV1, n, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(EV1, xP1)))
        DrawingAttributeSetter.SetText(SecondBoxKeyResolver.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(SecondBoxTagSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78174)))

        ' The three lines chain control points in the order GetInt(0) to GetInt(2), GetInt(2) to
        ' GetInt(4), then GetInt(4) to GetInt(1), so each segment begins where the previous one
        ' ends.
        LineLeaderWriterA.SetValue(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder243.GetValue(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder243.GetValue(Me)), DataTables.GetInt(2))))))
        LineLeaderWriterB.SetValue(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder243.GetValue(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder243.GetValue(Me)), DataTables.GetInt(4))))))
        LineLeaderWriterC.SetValue(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder243.GetValue(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder243.GetValue(Me)), DataTables.GetInt(1))))))

        ' The Holder245 group repeats the Holder243 boxes and lines with the same index pairs but
        ' on a different curve.
        xP1 = ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder245.GetValue(Me)), DataTables.GetInt(2)))
        xP2 = ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder245.GetValue(Me)), DataTables.GetInt(0)))
        EV1 = New Point3d(PointXReader2.Read(xP2), PointYReader2.Read(xP2), CoordinateZ.Read(xP1))
        ' Here the size argument is negated scale times entry 92, the only difference from the
        ' matching Holder243 box leader.
        NegativeBoxLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(xP1, EV1, n, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(EV1, xP1)))
        DrawingAttributeSetter.SetText(NegativeBoxKeyResolver.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(NegativeBoxTagSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78174)))

        xP1 = ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder245.GetValue(Me)), DataTables.GetInt(1)))
        xP2 = ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder245.GetValue(Me)), DataTables.GetInt(4)))
        EV1 = New Point3d(PointXReader2.Read(xP2), PointYReader2.Read(xP2), CoordinateZ.Read(xP1))
        NegativeSecondBoxLeaderWriter.SetValue(Me, ArrowGeometryFactory.Create(xP1, EV1, n, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(EV1, xP1)))
        DrawingAttributeSetter.SetText(NegativeSecondBoxKeyResolver.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(NegativeSecondBoxTagSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78174)))

        ' These lines use the same control-point chain as LineLeaderWriterA through C, applied to
        ' the Holder245 curve.
        LineLeaderWriterD.SetValue(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder245.GetValue(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder245.GetValue(Me)), DataTables.GetInt(2))))))
        LineLeaderWriterE.SetValue(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder245.GetValue(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder245.GetValue(Me)), DataTables.GetInt(4))))))
        LineLeaderWriterF.SetValue(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder245.GetValue(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.Select(Holder245.GetValue(Me)), DataTables.GetInt(1))))))

        ' The dimension type is a Double tested with = against table values, so a stored value
        ' that is off by any fraction matches none of the three branches and this whole section is
        ' skipped.
        If DimensionTypeReader.GetValue(Me) = DataTables.GetDouble(1) Then
            ' dimPt is what MidpointCalculator returns for the anchor and a curve from the anchor
            ' to a point shifted left in X by DimensionOffsetReader. For example, with the anchor
            ' at (10, 0, 0) and an offset of 4, the curve runs from (10, 0, 0) to (6, 0, 0).
            dimPt = MidpointCalculator.Calculate(AnchorPointReader.Read(Holder187.GetValue(Me)),
                CurveFactory2.Create(AnchorPointReader.Read(Holder187.GetValue(Me)),
                    New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))) - DimensionOffsetReader.GetValue(Me),
                        PointYReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))),
                        CoordinateZ.Read(AnchorPointReader.Read(Holder187.GetValue(Me))))))
            ' The annotation kind comes from casting table entry 5 to AnnotationType. It is passed
            ' the shifted point first and the anchor second, followed by dimPt.
            LinearDimensionWriter.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetDimensionStyle(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln,
                New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))) - DimensionOffsetReader.GetValue(Me),
                    PointYReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))),
                    CoordinateZ.Read(AnchorPointReader.Read(Holder187.GetValue(Me)))),
                AnchorPointReader.Read(Holder187.GetValue(Me)), dimPt))
            ' The linear label shows the offset itself, rounded, rather than a length measured
            ' from the geometry.
            DrawingAttributeSetter.SetText(LinearDimensionTagSource.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(DimensionOffsetReader.GetValue(Me), DataTables.GetInt(2))))

        ElseIf DimensionTypeReader.GetValue(Me) = DataTables.GetDouble(58) Then
            ' The inner If turns the test on the arc end point's X into 1 or 0 and compares that
            ' with DataTables.GetInt(0). Which branch runs therefore depends on both table
            ' entries, not only on the X test.
            If If(PointXReader2.Read(ArcEndPointReader.Read(ArcReader.GetValue(Me))) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                ' In this branch both arc dimensions get the same start and end points and the
                ' same dimPt. Only their writers, keys and label sources differ.
                dimPt = MidpointCalculator.Calculate(ArcStartPointReader.Read(ArcReader.GetValue(Me)),
                    CurveFactory2.Create(ArcStartPointReader.Read(ArcReader.GetValue(Me)), ArcEndPointReader.Read(ArcReader.GetValue(Me))))
                ' The arc end point is passed before the start point, which is the reverse of the
                ' order given to CurveFactory2.Create on the line above.
                ArcDimensionWriterA.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetDimensionStyle(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln,
                    ArcEndPointReader.Read(ArcReader.GetValue(Me)), ArcStartPointReader.Read(ArcReader.GetValue(Me)), dimPt))
                DrawingAttributeSetter.SetText(ArcDimensionKeyResolverA.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(ArcDimensionTagSourceA.GetValue(Me), DataTables.GetInt(2))))

                dimPt = MidpointCalculator.Calculate(ArcStartPointReader.Read(ArcReader.GetValue(Me)),
                    CurveFactory2.Create(ArcStartPointReader.Read(ArcReader.GetValue(Me)), ArcEndPointReader.Read(ArcReader.GetValue(Me))))
                ArcDimensionWriterB.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetDimensionStyle(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln,
                    ArcEndPointReader.Read(ArcReader.GetValue(Me)), ArcStartPointReader.Read(ArcReader.GetValue(Me)), dimPt))
                DrawingAttributeSetter.SetText(ArcDimensionKeyResolverB.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(ArcDimensionTagSourceB.GetValue(Me), DataTables.GetInt(2))))
            Else
                ' The other arc branch takes every point from Holder270, so the curve given to
                ' MidpointCalculator starts and ends at the same point.
                dimPt = MidpointCalculator.Calculate(Holder270.GetValue(Me), CurveFactory2.Create(Holder270.GetValue(Me), Holder270.GetValue(Me)))
                ArcDimensionWriterA.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetDimensionStyle(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln,
                    Holder270.GetValue(Me), Holder270.GetValue(Me), dimPt))
                DrawingAttributeSetter.SetText(ArcDimensionKeyResolverA.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(ArcDimensionTagSourceA.GetValue(Me), DataTables.GetInt(2))))

                ' The B dimension in this branch uses Holder273 in the same way that A uses
                ' Holder270.
                dimPt = MidpointCalculator.Calculate(Holder273.GetValue(Me), CurveFactory2.Create(Holder273.GetValue(Me), Holder273.GetValue(Me)))
                ArcDimensionWriterB.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetDimensionStyle(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln,
                    Holder273.GetValue(Me), Holder273.GetValue(Me), dimPt))
                DrawingAttributeSetter.SetText(ArcDimensionKeyResolverB.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(ArcDimensionTagSourceB.GetValue(Me), DataTables.GetInt(2))))
            End If

        ElseIf DimensionTypeReader.GetValue(Me) = DataTables.GetDouble(53) Then
            ' The first radial corner sits left of the anchor by RadialOffsetReader and above it
            ' by RadialOffsetReaderB, and its Z is fixed at table entry 13 instead of following
            ' the anchor. For example, an anchor at (10, 5) with offsets 3 and 2 gives (7, 7).
            Dim p_burletta2 As Point3d = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))) - RadialOffsetReader.GetValue(Me),
                PointYReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))) + RadialOffsetReaderB.GetValue(Me), DataTables.GetDouble(13))
            ' Leader A points from the corner to the anchor along a curve that holds the corner's
            ' Y and ends at the anchor's X; in the example above that is (7, 7) to (10, 7). It is
            ' sized by table entry 15.
            RadialLeaderWriterA.SetValue(Me, ArrowGeometryFactory.Create(p_burletta2, AnchorPointReader.Read(Holder187.GetValue(Me)), n, DataTables.GetDouble(15) * ScaleCalculator2.GetScale(Me),
                CurveFactory2.Create(p_burletta2, New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))), PointYReader2.Read(p_burletta2), DataTables.GetDouble(13)))))
            DrawingAttributeSetter.SetText(RadialKeyResolverA.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(RadialOffsetReader.GetValue(Me), DataTables.GetInt(2))))

            ' Leader B leaves the same corner along a curve that holds the corner's X and ends at
            ' the anchor's Y; in the example that is (7, 7) to (7, 5). It is sized by table entry
            ' 712 instead.
            RadialLeaderWriterB.SetValue(Me, ArrowGeometryFactory.Create(p_burletta2, AnchorPointReader.Read(Holder187.GetValue(Me)), n, DataTables.GetDouble(712) * ScaleCalculator2.GetScale(Me),
                CurveFactory2.Create(p_burletta2, New Point3d(PointXReader2.Read(p_burletta2), PointYReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))), DataTables.GetDouble(13)))))
            DrawingAttributeSetter.SetText(RadialKeyResolverB.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(RadialOffsetReaderB.GetValue(Me), DataTables.GetInt(2))))

            ' The second corner is left by RadialOffsetReaderC and below by RadialOffsetReaderD,
            ' so it mirrors the first corner under the anchor.
            Dim p_burletta3 As Point3d = New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))) - RadialOffsetReaderC.GetValue(Me),
                PointYReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))) - RadialOffsetReaderD.GetValue(Me), DataTables.GetDouble(13))
            ' On this corner the sizes are swapped: the curve that holds Y uses entry 712 and the
            ' curve that holds X (leader D) uses entry 15, the reverse of leaders A and B.
            RadialLeaderWriterC.SetValue(Me, ArrowGeometryFactory.Create(p_burletta3, AnchorPointReader.Read(Holder187.GetValue(Me)), n, DataTables.GetDouble(712) * ScaleCalculator2.GetScale(Me),
                CurveFactory2.Create(p_burletta3, New Point3d(PointXReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))), PointYReader2.Read(p_burletta3), DataTables.GetDouble(13)))))
            DrawingAttributeSetter.SetText(RadialKeyResolverC.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(RadialOffsetReaderC.GetValue(Me), DataTables.GetInt(2))))

            RadialLeaderWriterD.SetValue(Me, ArrowGeometryFactory.Create(p_burletta3, AnchorPointReader.Read(Holder187.GetValue(Me)), n, DataTables.GetDouble(15) * ScaleCalculator2.GetScale(Me),
                CurveFactory2.Create(p_burletta3, New Point3d(PointXReader2.Read(p_burletta3), PointYReader2.Read(AnchorPointReader.Read(Holder187.GetValue(Me))), DataTables.GetDouble(13)))))
            DrawingAttributeSetter.SetText(RadialKeyResolverD.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(RadialOffsetReaderD.GetValue(Me), DataTables.GetInt(2))))

        End If

        ' The five text leaders run whatever the dimension type is. p and p1 are overwritten for
        ' each one, so each block has to set both before it computes dimPt.
        p = AnchorPointReader.Read(Holder187.GetValue(Me))
        ' p1 is p moved by table entry 21 along X for this leader. The other four move along Y,
        ' down for B and D and up for C and E.
        p1 = New Point3d(PointXReader2.Read(p) + DataTables.GetDouble(21), PointYReader2.Read(p), CoordinateZ.Read(p))
        dimPt = MidpointCalculator.Calculate(p, CurveFactory2.Create(p, p1))
        ' p1 is passed before p, the same order as the linear dimension, which gets its shifted
        ' point first and its anchor second.
        TextLeaderWriterA.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetDimensionStyle(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln, p1, p, dimPt))
        ' The label is the held value times entry 32, divided by entry 31, then rounded, so it is
        ' a scaled reading and not the raw held value.
        DrawingAttributeSetter.SetText(TextKeyResolverA.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleA.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))))

        ' Holder167 supplies the anchor here; the same holder later supplies the start point of
        ' ValueDimensionWriter.
        p = AnchorPointReader.Read(Holder167.GetValue(Me))
        p1 = New Point3d(PointXReader2.Read(p), PointYReader2.Read(p) - DataTables.GetDouble(21), CoordinateZ.Read(p))
        dimPt = MidpointCalculator.Calculate(p, CurveFactory2.Create(p, p1))
        TextLeaderWriterB.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetDimensionStyle(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln, p1, p, dimPt))
        DrawingAttributeSetter.SetText(TextKeyResolverB.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleB.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))))

        p = AnchorPointReader.Read(Holder177.GetValue(Me))
        p1 = New Point3d(PointXReader2.Read(p), PointYReader2.Read(p) + DataTables.GetDouble(21), CoordinateZ.Read(p))
        dimPt = MidpointCalculator.Calculate(p, CurveFactory2.Create(p, p1))
        TextLeaderWriterC.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetDimensionStyle(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln, p1, p, dimPt))
        DrawingAttributeSetter.SetText(TextKeyResolverC.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleC.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))))

        ' Holder148 and Holder154 also feed the thirteenth and twelfth leaders above, so those
        ' leaders and these texts share anchor points.
        p = AnchorPointReader.Read(Holder148.GetValue(Me))
        p1 = New Point3d(PointXReader2.Read(p), PointYReader2.Read(p) - DataTables.GetDouble(21), CoordinateZ.Read(p))
        dimPt = MidpointCalculator.Calculate(p, CurveFactory2.Create(p, p1))
        TextLeaderWriterD.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetDimensionStyle(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln, p1, p, dimPt))
        DrawingAttributeSetter.SetText(TextKeyResolverD.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleD.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))))

        p = AnchorPointReader.Read(Holder154.GetValue(Me))
        p1 = New Point3d(PointXReader2.Read(p), PointYReader2.Read(p) + DataTables.GetDouble(21), CoordinateZ.Read(p))
        dimPt = MidpointCalculator.Calculate(p, CurveFactory2.Create(p, p1))
        TextLeaderWriterE.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetDimensionStyle(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), pln, p1, p, dimPt))
        DrawingAttributeSetter.SetText(TextKeyResolverE.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleE.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))))

        ' The two distance dimensions are built only for the first dimension type; for the other
        ' types their writers are not called in this method.
        If DimensionTypeReader.GetValue(Me) = DataTables.GetDouble(1) Then
            ' The check against entry 13 comes before the later reads, so the substitute written
            ' here is the value that those reads in the dimension and label calls are meant to
            ' use.
            If FirstDistanceReader.GetValue(Me) = DataTables.GetDouble(13) Then
                FirstDistanceWriter.SetValue(Me, DataTables.GetDouble(16))
            End If
            ' The first distance is passed negated and the second is not, so for the same stored
            ' value the two dimensions differ only in that sign. Both get a fresh plane axis from
            ' PlaneFactory2 instead of the pln built at the top.
            FirstDimensionWriter.SetValue(Me, DimensionFactory.Create(PointReader.Read(Holder266.GetValue(Me)), n, PlaneAxisGetter.GetAxis(PlaneFactory2.Create()),
                ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), -FirstDistanceReader.GetValue(Me), DataTables.GetDouble(8) * ScaleCalculator2.GetScale(Me)))
            ' When the distance equals entry 16, which is also the substitute written above, the
            ' label is the integer GetInt(0) plus string 78172. Any other distance is scaled by
            ' entry 32 over entry 31 and rounded before that suffix is added.
            If FirstDistanceReader.GetValue(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(FirstDimensionKeyResolver.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78172)))
            Else
                DrawingAttributeSetter.SetText(FirstDimensionKeyResolver.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(FirstDistanceReader.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78172)))
            End If

            ' The second distance uses the same substitute-then-build-then-label sequence as the
            ' first.
            If SecondDistanceReader.GetValue(Me) = DataTables.GetDouble(13) Then
                SecondDistanceWriter.SetValue(Me, DataTables.GetDouble(16))
            End If
            SecondDimensionWriter.SetValue(Me, DimensionFactory.Create(PointReader.Read(Holder267.GetValue(Me)), n, PlaneAxisGetter.GetAxis(PlaneFactory2.Create()),
                ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), SecondDistanceReader.GetValue(Me), DataTables.GetDouble(8) * ScaleCalculator2.GetScale(Me)))
            If SecondDistanceReader.GetValue(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SecondDimensionKeyResolver.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78172)))
            Else
                DrawingAttributeSetter.SetText(SecondDimensionKeyResolver.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(SecondDistanceReader.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78172)))
            End If
        End If

        ' The count reader takes the same substitution as the distances, and the read that follows
        ' is the one passed to DimensionFactory.
        If DimensionCountReader.GetValue(Me) = DataTables.GetDouble(13) Then
            DimensionCountWriter.SetValue(Me, DataTables.GetDouble(16))
        End If
        ' Find is given crvParam as the variable to fill from Holder084 and the point from
        ' Holder167. The next line converts that parameter on the same curve into the direction
        ' vector vdirect.
        CurveParameterFinder.Find(Holder084.GetValue(Me), PointReader.Read(Holder167.GetValue(Me)), crvParam)
        vdirect = NumberConverter.Convert(Holder084.GetValue(Me), crvParam)
        ' vdirect takes the place of the fixed plane axis used by the distance dimensions, so this
        ' dimension follows the curve's direction at the located point. Its last argument uses
        ' table entry 25 instead of 8.
        ValueDimensionWriter.SetValue(Me, DimensionFactory.Create(AnchorPointReader.Read(Holder167.GetValue(Me)), n, vdirect,
            ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), DimensionCountReader.GetValue(Me), DataTables.GetDouble(25) * ScaleCalculator2.GetScale(Me)))
        ' The label rule is the same as for the distance dimensions: the value equal to entry 16
        ' shows GetInt(0), and anything else shows the scaled, rounded value with suffix 78172.
        If DimensionCountReader.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(FirstValueDimensionKeyResolver.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78172)))
        Else
            DrawingAttributeSetter.SetText(FirstValueDimensionKeyResolver.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(DimensionCountReader.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78172)))
        End If

        If ValueCountReader.GetValue(Me) = DataTables.GetDouble(13) Then
            ValueCountWriter.SetValue(Me, DataTables.GetDouble(16))
        End If
        ' This repeats the lookup on Holder083 with Holder177's point and overwrites both crvParam
        ' and vdirect, so the order of the two value dimensions matters if these lines are moved.
        CurveParameterFinder.Find(Holder083.GetValue(Me), PointReader.Read(Holder177.GetValue(Me)), crvParam)
        vdirect = NumberConverter.Convert(Holder083.GetValue(Me), crvParam)
        ' The ValueCount is passed negated, unlike DimensionCount above, so the two value
        ' dimensions take opposite signs.
        ValueDimensionWriterB.SetValue(Me, DimensionFactory.Create(AnchorPointReader.Read(Holder177.GetValue(Me)), n, vdirect,
            ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), -ValueCountReader.GetValue(Me), DataTables.GetDouble(25) * ScaleCalculator2.GetScale(Me)))
        ' The label test uses the non-negated ValueCount, so the sign passed to the dimension does
        ' not change which label branch runs.
        If ValueCountReader.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(ValueDimensionKeyResolver.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78172)))
        Else
            DrawingAttributeSetter.SetText(ValueDimensionKeyResolver.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(ValueCountReader.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78172)))
        End If
    End Function

End Class
