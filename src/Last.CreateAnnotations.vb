' Builds the measurement annotations for a Last from its stored curves and stores each result on
' this instance. A frame plane and two direction vectors, normal and rotated, are computed once
' from the curves of Holder131, Holder123 and Holder125/Holder128, and every later object is
' oriented by them. The objects are arrows with rounded numeric labels, arrows and line segments
' between control points of the Holder126 and Holder123 curves, two dimensions with a suffixed
' label, and one annotation placed along Holder131's curve. Each object goes in through a
' builder's Assign on Me, and its text is then set through a resolver on Me, so each SetText comes
' after its matching Assign.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last
    ''' <summary>
    ''' The document argument is used only for the final annotation. The function always returns
    ''' Nothing, so callers get the results only through the members assigned on this instance.
    ''' </summary>
    Friend Function CreateAnnotations(ByVal a As RhinoDoc) As Object

        ' RhinoCommon's Plane(origin, xPoint, yPoint) takes Holder131's point as origin, aims X at
        ' Holder131's anchor and uses Holder123's anchor to fix the plane's tilt. If the three
        ' points are collinear, the plane is invalid.
        Dim framePlane As Plane = New Plane(PointReader.ReadPoint(Holder131.GetCurve(Me)), AnchorPointReader.ReadAnchor(Holder131.GetCurve(Me)),
                                           AnchorPointReader.ReadAnchor(Holder123.GetCurve(Me)))

        ' normal is passed as the orientation argument to every arrow and dimension built below.
        Dim normal As Vector3d = FrameVectorCalc.GetNormal(framePlane)
        ' Vector3d is a structure, so this is a copy. Turning rotated below leaves normal
        ' unchanged.
        Dim rotated As Vector3d = normal
        Dim unitNormal As Vector3d = VectorUnitizer.Unitize(rotated)

        ' The rotation axis takes its X and Z components from the same table entry and its Y from
        ' another. The angle comes from a third entry.
        VectorMath.Rotate(rotated, DataTables.GetDouble(48), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(21), DataTables.GetDouble(13)))

        ' The cross product is perpendicular to both normal and rotated. It is zero if they are
        ' parallel, which would leave the first two arrows without a usable direction.
        Dim perpendicular As Vector3d = CrossProductCalculator.Cross(normal, rotated)

        ' The arrow runs from the anchor to the point of Holder125's curve. The same factory is
        ' used for all arrows: start, end, normal, a signed offset, then a direction.
        ArrowBuilderA.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.ReadAnchor(Holder125.GetCurve(Me)), PointReader.ReadPoint(Holder125.GetCurve(Me)), normal, DataTables.GetDouble(13), perpendicular))
        ' Labels are built the same way throughout: the value is read, passed through
        ' SingletonHolder464.Round with table entry GetInt(2), then formatted as text.
        DrawingAttributeSetter.SetText(ArrowLayerResolverA.Resolve(Me), NumberFormatter.Format(SingletonHolder464.Round(ArrowStyleReaderA.Read(Me), DataTables.GetInt(2))))

        ' Same as the Holder125 arrow, but built on Holder128's curve, with its label taken from
        ' SeventhTagSource.
        ArrowBuilderB.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.ReadAnchor(Holder128.GetCurve(Me)), PointReader.ReadPoint(Holder128.GetCurve(Me)), normal, DataTables.GetDouble(13), perpendicular))
        DrawingAttributeSetter.SetText(ArrowLayerResolverB.Resolve(Me), NumberFormatter.Format(SingletonHolder464.Round(SeventhTagSource.Read(Me), DataTables.GetInt(2))))

        Dim heightOffset As Vector3d = VectorScaler3.Scale(ScaleProvider.GetScale(Me) * TextHeightReader.Read(Me), rotated)
        Dim heightPoint As Point3d = MidpointCalculator.Offset(PointReader.ReadPoint(Holder125.GetCurve(Me)), heightOffset)

        ' Unlike the two arrows above, this one uses rotated as its direction, and its offset
        ' scales with ScaleCalculator2.Compute. The negated product here and the positive one on
        ' the width arrow are the only difference between their offset arguments apart from the
        ' table factor.
        ArrowBuilderC.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.ReadAnchor(Holder125.GetCurve(Me)), PointReader.ReadPoint(Holder125.GetCurve(Me)), normal, -ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92), rotated))
        ' The label shows the raw TextHeightReader value, not the scaled one.
        DrawingAttributeSetter.SetText(ArrowLayerResolverC.Resolve(Me), NumberFormatter.Format(SingletonHolder464.Round(TextHeightReader.Read(Me), DataTables.GetInt(2))))

        Dim widthOffset As Vector3d = VectorScaler3.Scale(ScaleProvider.GetScale(Me) * TextWidthReader.Read(Me), rotated)
        Dim widthPoint As Point3d = MidpointCalculator.Offset(PointReader.ReadPoint(Holder128.GetCurve(Me)), widthOffset)

        ' Width counterpart of the height arrow, on Holder128's curve with a positive offset.
        ArrowBuilderD.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.ReadAnchor(Holder128.GetCurve(Me)), PointReader.ReadPoint(Holder128.GetCurve(Me)), normal, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(50), rotated))
        DrawingAttributeSetter.SetText(ArrowLayerResolverD.Resolve(Me), NumberFormatter.Format(SingletonHolder464.Round(TextWidthReader.Read(Me), DataTables.GetInt(2))))

        ' The vector is formed from the two points as position vectors, with Holder123's anchor
        ' first and Holder128's point second. These are the same two points the angle arrow spans,
        ' in reverse order.
        Dim direction As Vector3d =
                VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.ReadAnchor(Holder123.GetCurve(Me))), VectorFromPointFactory.FromPoint(PointReader.ReadPoint(Holder128.GetCurve(Me))))
        ' The angle is measured between that span and rotated, so it depends on the rotation
        ' applied to rotated above.
        Dim angle As Double = VectorAngleCalculator.Angle(direction, rotated)

        ' The angle arrow is drawn along the same segment whose direction gave the angle, so its
        ' label matches what it shows.
        ArrowBuilderE.Assign(Me, ArrowGeometryFactory.Create(PointReader.ReadPoint(Holder128.GetCurve(Me)), AnchorPointReader.ReadAnchor(Holder123.GetCurve(Me)), normal, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(246), rotated))
        DrawingAttributeSetter.SetText(ArrowLayerResolverE.Resolve(Me), NumberFormatter.Format(SingletonHolder464.Round(angle, DataTables.GetInt(2))))

        ' These locals are shared between the Holder126 pass and the Holder123 pass. closestPoint
        ' and parameter are overwritten at the start of the Holder123 pass. A Holder123 arrow
        ' moved above that recomputation would silently use the Holder126 values.
        Dim curve As NurbsCurve
        Dim parameter As Double
        Dim closestPoint As Point3d
        Dim originPoint As Point3d
        Dim textPoint As Point3d
        Dim leaderPoint As Point3d
        Dim segment As Line

        ' Each control point is looked up again through Select, Find and GetLocation every time it
        ' is used; nothing is cached. The arrow runs from entry GetInt(2) to entry GetInt(0), and
        ' its direction is taken between the same two points in the same order.
        CurveBuilderA.Assign(Me, ArrowGeometryFactory.Create(
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(2))),
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(0))),
                 normal, -ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92),
                 CurveFactory2.Direction(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(2))),
                                         ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(0))))))
        ' The curve-arrow labels add the StringTable entry 77989 after the number.
        DrawingAttributeSetter.SetText(CurveLayerResolverA.Resolve(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextPropertyReaderA.Read(Me), DataTables.GetInt(2))), StringTable.GetString(77989)))

        ' Same construction between control-point entries GetInt(5) and GetInt(1), also with a
        ' negated offset.
        CurveBuilderB.Assign(Me, ArrowGeometryFactory.Create(
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(5))),
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(1))),
                 normal, -ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92),
                 CurveFactory2.Direction(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(5))),
                                         ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(1))))))
        DrawingAttributeSetter.SetText(CurveLayerResolverB.Resolve(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextPropertyReaderB.Read(Me), DataTables.GetInt(2))), StringTable.GetString(77989)))

        ' The segment from entry GetInt(2) to GetInt(1) is converted to a NURBS curve so a closest
        ' parameter can be found on it.
        segment = New Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(2))),
                           ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(1))))
        curve = CurveConverter2.ToNurbs(segment)

        ' parameter receives the curve parameter nearest to control-point entry GetInt(4).
        ' Evaluating the curve at that parameter gives closestPoint, the foot of that point on the
        ' segment.
        CurveParameterFinder.ClosestParameter(curve, ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(4))), parameter)
        closestPoint = CurvePointEvaluator.PointAt(curve, parameter)

        ' The arrow runs from control point GetInt(2) to the foot point, along the segment's own
        ' direction, with a positive offset.
        CurveBuilderC.Assign(Me, ArrowGeometryFactory.Create(
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(2))),
                 closestPoint, normal, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92),
                 CurveFactory2.Direction(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(2))), closestPoint)))
        DrawingAttributeSetter.SetText(CurveLayerResolverC.Resolve(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextPropertyReaderC.Read(Me), DataTables.GetInt(2))), StringTable.GetString(77989)))

        ' The arrow runs from control point GetInt(4) to its foot point, marking the perpendicular
        ' distance from that point to the GetInt(2)–GetInt(1) segment.
        CurveBuilderD.Assign(Me, ArrowGeometryFactory.Create(
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(4))),
                 closestPoint, normal, -ScaleCalculator2.Compute(Me) * DataTables.GetDouble(13),
                 CurveFactory2.Direction(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(4))), closestPoint)))
        DrawingAttributeSetter.SetText(CurveLayerResolverD.Resolve(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextPropertyReaderD.Read(Me), DataTables.GetInt(2))), StringTable.GetString(77989)))

        ' The four segments chain the control-point entries
        ' GetInt(0)→GetInt(2)→GetInt(4)→GetInt(1)→GetInt(5), each starting where the previous one
        ' ends.
        segment = New Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(0))),
                           ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(2))))
        LineBuilderA.Assign(Me, CurveConverter2.ToNurbs(segment))

        segment = New Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(2))),
                           ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(4))))
        LineBuilderB.Assign(Me, CurveConverter2.ToNurbs(segment))

        segment = New Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(4))),
                           ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(1))))
        LineBuilderC.Assign(Me, CurveConverter2.ToNurbs(segment))

        segment = New Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(1))),
                           ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder126.GetCurve(Me)), DataTables.GetInt(5))))
        LineBuilderD.Assign(Me, CurveConverter2.ToNurbs(segment))

        ' The same construction is repeated on Holder123's curve: the segment from GetInt(2) to
        ' GetInt(1), then the foot of GetInt(4) on it.
        segment = New Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(2))),
                           ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(1))))
        curve = CurveConverter2.ToNurbs(segment)

        CurveParameterFinder.ClosestParameter(curve, ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(4))), parameter)
        closestPoint = CurvePointEvaluator.PointAt(curve, parameter)

        ' Counterpart of CurveBuilderC on Holder123, but with a negated offset.
        CurveBuilderE.Assign(Me, ArrowGeometryFactory.Create(
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(2))),
                 closestPoint, normal, -ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92),
                 CurveFactory2.Direction(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(2))), closestPoint)))
        DrawingAttributeSetter.SetText(CurveLayerResolverE.Resolve(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextPropertyReaderE.Read(Me), DataTables.GetInt(2))), StringTable.GetString(77989)))

        ' Counterpart of CurveBuilderD on Holder123, with the offset sign reversed.
        CurveBuilderF.Assign(Me, ArrowGeometryFactory.Create(
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(4))),
                 closestPoint, normal, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(13),
                 CurveFactory2.Direction(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(4))), closestPoint)))
        DrawingAttributeSetter.SetText(CurveLayerResolverF.Resolve(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextPropertyReaderF.Read(Me), DataTables.GetInt(2))), StringTable.GetString(77989)))

        ' The same four-segment chain as for Holder126, here through Holder123's control points.
        segment = New Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(0))),
                           ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(2))))
        LineBuilderE.Assign(Me, CurveConverter2.ToNurbs(segment))

        segment = New Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(2))),
                           ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(4))))
        LineBuilderF.Assign(Me, CurveConverter2.ToNurbs(segment))

        segment = New Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(4))),
                           ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(1))))
        LineBuilderG.Assign(Me, CurveConverter2.ToNurbs(segment))

        segment = New Line(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(1))),
                           ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(5))))
        LineBuilderH.Assign(Me, CurveConverter2.ToNurbs(segment))

        ' Counterpart of CurveBuilderA on Holder123, but with a positive offset.
        CurveBuilderG.Assign(Me, ArrowGeometryFactory.Create(
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(2))),
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(0))),
                 normal, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(92),
                 CurveFactory2.Direction(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(2))),
                                         ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(0))))))
        DrawingAttributeSetter.SetText(CurveLayerResolverG.Resolve(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextPropertyReaderG.Read(Me), DataTables.GetInt(2))), StringTable.GetString(77989)))

        ' Counterpart of CurveBuilderB, with a different table factor for the offset.
        CurveBuilderH.Assign(Me, ArrowGeometryFactory.Create(
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(5))),
                 ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(1))),
                 normal, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(83),
                 CurveFactory2.Direction(ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(5))),
                                         ControlPointReader2.GetLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder123.GetCurve(Me)), DataTables.GetInt(1))))))
        DrawingAttributeSetter.SetText(CurveLayerResolverH.Resolve(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextPropertyReaderH.Read(Me), DataTables.GetInt(2))), StringTable.GetString(77989)))

        ' If the stored value equals table entry GetDouble(13), it is replaced with GetDouble(16)
        ' before use. The factory therefore never receives the GetDouble(13) value, and the label
        ' below takes its fixed branch.
        If DimensionStyleReaderA.Read(Me) = DataTables.GetDouble(13) Then DimensionStyleWriterA.Write(Me, DataTables.GetDouble(16))

        ' The dimension uses the Holder125 point with normal and rotated. Its last two arguments
        ' are ScaleCalculator2.Compute multiplied by one table entry and divided by another.
        TextBuilderA.Assign(Me, DimensionFactory.Create(PointReader.ReadPoint(Holder125.GetCurve(Me)), normal, rotated, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(16), DimensionStyleReaderA.Read(Me),
                                ScaleCalculator2.Compute(Me) / DataTables.GetDouble(713)))

        ' The test is exact Double equality. A value stored as GetDouble(16) gets the fixed text:
        ' GetInt(0) formatted as an integer plus suffix 78011. Any other value, even one that
        ' differs only by rounding error, is scaled by GetDouble(32)/GetDouble(31), passed through
        ' Round and formatted.
        If DimensionStyleReaderA.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(TextLayerResolverA.Resolve(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78011)))
        Else
            DrawingAttributeSetter.SetText(TextLayerResolverA.Resolve(Me),
                    TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(DimensionStyleReaderA.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78011)))
        End If

        ' Only the second dimension uses normal after this call, so whatever it does to normal
        ' cannot affect anything built above.
        VectorNormalizer.Normalize(normal)

        ' Same replacement rule as for the first dimension, applied to DimensionStyleReaderB's
        ' value.
        If DimensionStyleReaderB.Read(Me) = DataTables.GetDouble(13) Then DimensionStyleWriterB.Write(Me, DataTables.GetDouble(16))

        ' Second dimension at Holder128's point, with a different table divisor in the last
        ' argument.
        TextBuilderB.Assign(Me, DimensionFactory.Create(PointReader.ReadPoint(Holder128.GetCurve(Me)), normal, rotated, ScaleCalculator2.Compute(Me) * DataTables.GetDouble(16), DimensionStyleReaderB.Read(Me),
                                ScaleCalculator2.Compute(Me) / DataTables.GetDouble(534)))

        ' Same labelling rule as the first dimension, with the text set through
        ' SelfHolder001.Resolve.
        If DimensionStyleReaderB.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder001.Resolve(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78011)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder001.Resolve(Me),
                    TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(DimensionStyleReaderB.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78011)))
        End If

        ' originPoint is evaluated on Holder131's curve at the value given by its length divided
        ' by table entry GetDouble(1).
        originPoint = CurveParameterPoint.PointAt(Holder131.GetCurve(Me), CurveLengthCalculator.GetLength(Holder131.GetCurve(Me)) / DataTables.GetDouble(1))
        ' textPoint is originPoint moved by the full rotated vector, so its distance from
        ' originPoint is that vector's length.
        textPoint = MidpointCalculator.Offset(originPoint, rotated)
        ' leaderPoint is originPoint moved by CurveFactory2.Direction from originPoint to
        ' textPoint, scaled by table entry GetDouble(58).
        leaderPoint = MidpointCalculator.Offset(originPoint, VectorScaler3.Scale(DataTables.GetDouble(58), CurveFactory2.Direction(originPoint, textPoint)))

        ' GetInt(5) is converted to AnnotationType with CType, which does not check that the
        ' integer is a defined member. The annotation uses the frame plane from the top of the
        ' method plus the three points just computed.
        SelfHolder002.Assign(Me,
                 AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(a)), CType(DataTables.GetInt(5), AnnotationType), framePlane, textPoint, originPoint, leaderPoint))
        ' Unlike the other labels, the StringTable text comes before the number.
        DrawingAttributeSetter.SetText(SelfHolder003.Resolve(Me), TextFormatter3.Concat(StringTable.GetString(78014), NumberFormatter.Format(SingletonHolder464.Round(AnnotationStyleReader.Read(Me), DataTables.GetInt(2)))))

        Return Nothing
    End Function

End Class
