Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Partial Public Class Last


    ''' <summary>
    ''' Fills the sheet's class members from the current geometry, DimensionType and ShowMarker. It
    ''' always returns Nothing, so callers read the members. A member that a call does not assign
    ''' keeps the value from an earlier call, so it can still hold the dimension of a type that is
    ''' no longer selected.
    ''' </summary>
    Friend Function DrawSheet(ByVal doc As RhinoDoc) As Object
        ' The plane from PlaneFactory2 is created once per call and handed unchanged to all five
        ' radius annotations, RadiusDimension1 to RadiusDimension5. Every radius label in a call
        ' therefore shares this one plane, whichever arc it measures, and changing the plane here
        ' moves all five together.
        Dim centerpoint As Plane = PlaneFactory2.Create()
        ' All arrows and angle dimensions share this vector. Its components are entries 13, 13 and
        ' 21.
        Dim projectionvector As Vector3d = New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21)) 'define projection vector
        ' Only AngleDimension3 and AngleDimension6 read unitvector. The linear, marker and other
        ' angle dimensions all use projectionvector.
        Dim unitvector As Vector3d = projectionvector
        ' Vector3d is a structure, so the assignment above gave unitvector its own copy.
        ' projectionvector is not passed to the normalizer, so it keeps the components read from
        ' entries 13 and 21 for all the linear, marker and remaining angle dimensions.
        VectorNormalizer.Normalize(unitvector) ' reverse the projection vector
        ' The left end sits at -DrawingScale / entry 24 regardless of OriginPoint.
        Dim iPlate As Point3d = New Point3d(-DrawingScale / DataTables.GetDouble(24), DataTables.GetDouble(13), DataTables.GetDouble(13))
        ' arcPoint is shared by all five radius blocks. Each block overwrites it from its own arc
        ' just before it creates its annotation. A block must compute arcPoint first, or it would
        ' pass on the point left by the previous arc.
        Dim arcPoint As Point3d
        ' arcD and arcE are read only in the closing radius blocks for Curve16 and Curve17, which
        ' run on every call. arcA, arcB and arcC below are used only inside single DimensionType
        ' branches.
        Dim arcD As Arc, arcE As Arc
        ' Para_System is a copy of OriginPoint and is read only once, for the X of the boundary
        ' line's right end. The Y and Z of OriginPoint play no part in the boundary.
        Dim Para_System As Point3d = OriginPoint
        ' The right end is offset from OriginPoint's X, so the line grows with it. With d =
        ' DrawingScale / entry 24 = 5 and OriginPoint.X = 20, the line runs from X = -5 to X = 25.
        ' Both ends share Y and Z from entry 13.
        Dim boundaryline As Line = New Line(iPlate, New Point3d(PointXReader2.GetX(Para_System) + DrawingScale / DataTables.GetDouble(24), DataTables.GetDouble(13), DataTables.GetDouble(13)))
        ' BoundaryCurve is replaced on every call and depends only on DrawingScale, OriginPoint.X
        ' and entries 13 and 24, so neither DimensionType nor ShowMarker changes it.
        BoundaryCurve = CurveConverter2.ToCurve(boundaryline)
        ' GuideCurve1 joins Point1 and Point2, the same pair that Dimension7 measures. GuideCurve2
        ' joins Point3 and Point4, and AngleDimension9 is anchored at Point3.
        GuideCurve1 = CurveConverter2.ToCurve(New Line(Point1, Point2))
        ' Both guide curves are rebuilt on every call, independent of DimensionType. Point4, the
        ' end of GuideCurve2, is also the shared end of Dimension3 and Dimension4 below.
        GuideCurve2 = CurveConverter2.ToCurve(New Line(Point3, Point4))
        ' Dimension1 and Dimension2 share Point6, and Dimension3 and Dimension4 share Point4.
        ' Moving a shared point moves both arrows. The offset argument for Dimensions 1–7 is entry
        ' 13 and is not multiplied by DrawingScale.
        Dimension1 = ArrowGeometryFactory.Create(Point5, Point6, projectionvector, DataTables.GetDouble(13), CurveFactory2.Create(Point5, Point6))
        ' Every numeric label in this function rounds to integer entry 2 digits. Changing that
        ' entry changes the precision of all lengths, offsets, angles and radii at once.
        DrawingAttributeSetter.SetText(Dimension1, NumberFormatter.Format(SingletonHolder464.Round(Length1, DataTables.GetInt(2))))
        ' For each of Dimensions 1–7, the last argument is a CurveFactory2 value built from the
        ' same two points as the arrow and in the same order. For Dimension2 that is Point7 to
        ' Point6.
        Dimension2 = ArrowGeometryFactory.Create(Point7, Point6, projectionvector, DataTables.GetDouble(13), CurveFactory2.Create(Point7, Point6))
        ' The labels of Dimensions 1–8 carry no StringTable text. The control-point dimensions,
        ' Dimension9–24 and Dimension29–32, append text 78223 after the number. Length2 is not
        ' assigned in this method, and only its rounded value is shown.
        DrawingAttributeSetter.SetText(Dimension2, NumberFormatter.Format(SingletonHolder464.Round(Length2, DataTables.GetInt(2))))
        ' Dimension3 runs from Point8 to Point4. Point8 is also the anchor of AngleDimension11
        ' near the end, so moving Point8 shifts both the arrow and that angle dimension.
        Dimension3 = ArrowGeometryFactory.Create(Point8, Point4, projectionvector, DataTables.GetDouble(13), CurveFactory2.Create(Point8, Point4))
        ' The text is set from the Length3 member, not computed from Point8 and Point4. The label
        ' shows whatever Length3 holds, even if it differs from the distance between the two
        ' points.
        DrawingAttributeSetter.SetText(Dimension3, NumberFormatter.Format(SingletonHolder464.Round(Length3, DataTables.GetInt(2))))
        ' Dimension4 runs from Point9 to Point4. Point9 anchors AngleDimension12, whose direction
        ' is derived from Angle9 in the same way as AngleDimension11's.
        Dimension4 = ArrowGeometryFactory.Create(Point9, Point4, projectionvector, DataTables.GetDouble(13), CurveFactory2.Create(Point9, Point4))
        DrawingAttributeSetter.SetText(Dimension4, NumberFormatter.Format(SingletonHolder464.Round(Length4, DataTables.GetInt(2))))
        ' Dimension5 starts at Point1, which is the start of GuideCurve1 and the anchor of
        ' AngleDimension7. It ends at Point10, which nothing else in this method reads.
        Dimension5 = ArrowGeometryFactory.Create(Point1, Point10, projectionvector, DataTables.GetDouble(13), CurveFactory2.Create(Point1, Point10))
        DrawingAttributeSetter.SetText(Dimension5, NumberFormatter.Format(SingletonHolder464.Round(Length5, DataTables.GetInt(2))))
        ' Dimension6 starts at Point2, which is the end of GuideCurve1 and the anchor of
        ' AngleDimension8. It ends at Point11, which is used nowhere else here.
        Dimension6 = ArrowGeometryFactory.Create(Point2, Point11, projectionvector, DataTables.GetDouble(13), CurveFactory2.Create(Point2, Point11))
        DrawingAttributeSetter.SetText(Dimension6, NumberFormatter.Format(SingletonHolder464.Round(Length6, DataTables.GetInt(2))))
        ' Dimension7 lists Point2 before Point1, the reverse of GuideCurve1's Point1-to-Point2
        ' order. Its last argument follows the same Point2-to-Point1 order.
        Dimension7 = ArrowGeometryFactory.Create(Point2, Point1, projectionvector, DataTables.GetDouble(13), CurveFactory2.Create(Point2, Point1))
        ' Integer entry 2 is also used below as a control-point index. Changing it alters both the
        ' rounding of every label and which point the curve dimensions and edge lines read.
        DrawingAttributeSetter.SetText(Dimension7, NumberFormatter.Format(SingletonHolder464.Round(Length7, DataTables.GetInt(2))))
        ' The inline If turns the test into 1 when DimensionType equals entry 27 and 0 otherwise,
        ' and the block runs when that number equals integer entry 0. Integer entry 0 is also a
        ' control-point index and the number shown by several placeholders, so editing it changes
        ' this test, point selection and those labels together. The same test guards
        ' AngleDimension5–8 further down.
        If If(DimensionType = DataTables.GetDouble(27), 1, 0) = DataTables.GetInt(0) Then
            ' Length8 is a member, so the substitution lasts past this call. When it equals entry
            ' 16 the label is integer entry 0 formatted on its own, with no unit suffix and no
            ' rounding.
            If Length8 = DataTables.GetDouble(13) Then Length8 = DataTables.GetDouble(16)
            ' Unlike Dimensions 1–7, the offset here is scaled by DrawingScale.
            Dimension8 = ArrowGeometryFactory.Create(OriginPoint, Point12, projectionvector, DrawingScale * DataTables.GetDouble(15), CurveFactory2.Create(OriginPoint, Point12))
            If Length8 = DataTables.GetDouble(16) Then
                ' IntFormatter formats an integer table entry instead of rounding a double, so
                ' this placeholder text does not depend on integer entry 2.
                DrawingAttributeSetter.SetText(Dimension8, IntFormatter.Format(DataTables.GetInt(0)))
            Else
                ' Only a Length8 that matched neither entry 13 nor entry 16 reaches this rounding.
                ' The geometry above is built from OriginPoint and Point12 in every case, so the
                ' placeholder changes only the text.
                DrawingAttributeSetter.SetText(Dimension8, NumberFormatter.Format(SingletonHolder464.Round(Length8, DataTables.GetInt(2))))
            End If
        End If

        ' Integer entry 2 picks the arrow's start point here and also sets the digit count for
        ' every rounded label, so the two uses cannot be changed separately. Select and GetAt are
        ' called again for each coordinate, four times for this one dimension. Curve1 has to yield
        ' points at the indices held in integer entries 0, 1, 2 and 4, because the lines below
        ' read all four.
        Dimension9 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(0))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(0)))))
        ' Length9 and Length10 are formatted without the rounding step that the other curve labels
        ' use. Their text shows whatever precision NumberFormatter gives for the raw value.
        DrawingAttributeSetter.SetText(Dimension9, TextFormatter3.Concat(NumberFormatter.Format(Length9), StringTable.GetText(78223)))
        ' Dimension10 runs from the point at integer entry 1 to the point at integer entry 4, with
        ' the same negative offset as Dimension9.
        Dimension10 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(4))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(4)))))
        DrawingAttributeSetter.SetText(Dimension10, TextFormatter3.Concat(NumberFormatter.Format(Length10), StringTable.GetText(78223)))
        ' The three edge lines chain control points 0 to 2, 2 to 4 and 4 to 1. The two dimensions
        ' above measure the first leg (2 to 0) and the last leg (1 to 4) of this chain. Reordering
        ' the indices here without doing the same above detaches the labels from the lines.
        EdgeCurve1 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(2)))))
        ' EdgeCurve2 is the middle leg of the chain, from the point at integer entry 2 to the one
        ' at entry 4, and neither Curve1 dimension measures it.
        EdgeCurve2 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(4)))))
        ' EdgeCurve3 closes the chain at the point at integer entry 1. Each of Curve1–8, Curve10,
        ' Curve11, Curve14 and Curve15 produces three edge members in this same entry 0, 2, 4, 1
        ' order.
        EdgeCurve3 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve1), DataTables.GetInt(1)))))

        ' Curve2, Curve5 and Curve6 take a positive offset of DrawingScale times entry 92. Curve1,
        ' Curve3 and Curve4 take the negative of the same value. Flipping one sign moves only that
        ' curve's pair.
        Dimension11 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(0))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(0)))))
        ' Curve2's pair is labelled with Length11 and Length12. Each curve block below follows the
        ' same numbering, two dimensions and three edges per curve. For example, Curve3 maps to
        ' Dimension13–14, Length13–14 and EdgeCurve7–9.
        DrawingAttributeSetter.SetText(Dimension11, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length11, DataTables.GetInt(2))), StringTable.GetText(78223)))
        Dimension12 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(4))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(4)))))
        DrawingAttributeSetter.SetText(Dimension12, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length12, DataTables.GetInt(2))), StringTable.GetText(78223)))
        ' EdgeCurve4–6 repeat Curve1's chain for Curve2. Each assignment reads the curve on its
        ' own and writes a separate member, so their order does not affect the result.
        EdgeCurve4 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(2)))))
        EdgeCurve5 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(4)))))
        EdgeCurve6 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve2), DataTables.GetInt(1)))))

        ' Curve3 takes a negative offset, as Curve1 does. Its block copies Curve2's with the
        ' curve, the members and the sign changed. An index change has to be repeated in all six
        ' blocks here and in the branch blocks below.
        Dimension13 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(0))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(0)))))
        DrawingAttributeSetter.SetText(Dimension13, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length13, DataTables.GetInt(2))), StringTable.GetText(78223)))
        ' The two dimensions of each curve take the same sign. This also holds for Curve14 and
        ' Curve15 below, where the factor entries differ between the pair.
        Dimension14 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(4))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(4)))))
        DrawingAttributeSetter.SetText(Dimension14, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length14, DataTables.GetInt(2))), StringTable.GetText(78223)))
        EdgeCurve7 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(2)))))
        EdgeCurve8 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(4)))))
        EdgeCurve9 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve3), DataTables.GetInt(1)))))

        ' Curve4 also takes the negative offset, and its pair is labelled with Length15 and
        ' Length16.
        Dimension15 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(0))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(0)))))
        DrawingAttributeSetter.SetText(Dimension15, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length15, DataTables.GetInt(2))), StringTable.GetText(78223)))
        Dimension16 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(4))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(4)))))
        DrawingAttributeSetter.SetText(Dimension16, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length16, DataTables.GetInt(2))), StringTable.GetText(78223)))
        EdgeCurve10 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(2)))))
        EdgeCurve11 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(4)))))
        EdgeCurve12 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve4), DataTables.GetInt(1)))))

        ' Curve5 returns to the positive offset used by Curve2 and Curve6.
        Dimension17 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(0))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(0)))))
        DrawingAttributeSetter.SetText(Dimension17, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length17, DataTables.GetInt(2))), StringTable.GetText(78223)))
        Dimension18 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(4))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(4)))))
        DrawingAttributeSetter.SetText(Dimension18, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length18, DataTables.GetInt(2))), StringTable.GetText(78223)))
        EdgeCurve13 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(2)))))
        EdgeCurve14 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(4)))))
        EdgeCurve15 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve5), DataTables.GetInt(1)))))

        ' Curve6 is the last curve handled on every call. Curve7 through Curve15 are read only
        ' inside the DimensionType branches below.
        Dimension19 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(0))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(0)))))
        DrawingAttributeSetter.SetText(Dimension19, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length19, DataTables.GetInt(2))), StringTable.GetText(78223)))
        Dimension20 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(4))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(4)))))
        DrawingAttributeSetter.SetText(Dimension20, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length20, DataTables.GetInt(2))), StringTable.GetText(78223)))
        EdgeCurve16 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(2)))))
        EdgeCurve17 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(4)))))
        EdgeCurve18 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve6), DataTables.GetInt(1)))))

        ' The first test, for entry 27, has an empty body. That type refreshes none of the branch
        ' members and leaves them as the last matching type set them. arcA is filled only in the
        ' entry 1 branch.
        Dim arcA As Arc
        ' The entry 58, 5 and 53 branches each have their own upper and lower point locals. All
        ' three pairs are computed by the same arithmetic from Point12 and the four offset
        ' members.
        Dim upperPoint1 As Point3d, lowerPoint1 As Point3d
        ' arcB and arcC serve only the entry 58 branch, for Curve12 and Curve13.
        Dim arcB As Arc, arcC As Arc
        Dim upperPoint2 As Point3d, lowerPoint2 As Point3d, upperPoint3 As Point3d, lowerPoint3 As Point3d
        ' The ElseIf chain is tested in order and only the first match runs. A DimensionType that
        ' matches no entry assigns none of Dimension21–32, EdgeCurve19–30, AngleDimension1–4 or
        ' RadiusDimension1–3. Those members then keep their earlier values.
        If DimensionType = DataTables.GetDouble(27) Then
        ElseIf DimensionType = DataTables.GetDouble(21) Then
            ' In this branch and the entry 1 branch, Dimension21–24 and EdgeCurve19–24 come from
            ' Curve7 and Curve8. The later branches fill the same members from Curve10 and
            ' Curve11.
            Dimension21 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(0))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(0)))))
            ' In all five branches that build them, Dimension21 and Dimension22 take the negative
            ' offset and Dimension23 and Dimension24 the positive one, whichever curves supply the
            ' points.
            DrawingAttributeSetter.SetText(Dimension21, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length21, DataTables.GetInt(2))), StringTable.GetText(78223)))
            ' Length21–24 label these four members in every branch. The same numbers are shown
            ' whether the points come from Curve7 and Curve8 or from Curve10 and Curve11.
            Dimension22 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(4))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension22, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length22, DataTables.GetInt(2))), StringTable.GetText(78223)))
            ' EdgeCurve19–21 trace Curve7 here but Curve10 in the entry 58, 5 and 53 branches. The
            ' same member can describe a different curve from one call to the next.
            EdgeCurve19 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(2)))))
            EdgeCurve20 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(4)))))
            EdgeCurve21 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(1)))))
            ' Dimension23 measures Curve8 from the point at integer entry 2 to the one at entry 0
            ' with a positive offset, mirroring Dimension21 on Curve7, which uses the negative
            ' one.
            Dimension23 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(0))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension23, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length23, DataTables.GetInt(2))), StringTable.GetText(78223)))
            ' Dimension24 lists the point at integer entry 4 before the one at entry 1, while its
            ' last argument runs from entry 1 to entry 4. Dimension10, 12, 14, 16, 18, 20, 22, 30
            ' and 32 give entry 1 first in both places.
            Dimension24 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(1))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension24, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length24, DataTables.GetInt(2))), StringTable.GetText(78223)))
            ' EdgeCurve22–24 follow Curve8 in this branch and in the entry 1 branch, and Curve11
            ' in the three later branches.
            EdgeCurve22 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(2)))))
            EdgeCurve23 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(4)))))
            EdgeCurve24 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(1)))))
        ElseIf DimensionType = DataTables.GetDouble(1) Then
            ' The entry 1 branch repeats the entry 21 branch's Curve7 and Curve8 lines unchanged
            ' and then adds AngleDimension1, AngleDimension2 and RadiusDimension1. An edit to the
            ' shared part has to be made in both branches.
            Dimension21 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(0))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension21, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length21, DataTables.GetInt(2))), StringTable.GetText(78223)))
            Dimension22 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(4))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension22, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length22, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve19 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(2)))))
            EdgeCurve20 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(4)))))
            EdgeCurve21 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve7), DataTables.GetInt(1)))))
            Dimension23 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(0))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension23, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length23, DataTables.GetInt(2))), StringTable.GetText(78223)))
            Dimension24 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(1))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension24, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length24, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve22 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(2)))))
            EdgeCurve23 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(4)))))
            EdgeCurve24 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve8), DataTables.GetInt(1)))))
            ' The substitution is written back to the Angle1 member, not to a local, so it lasts
            ' past this call. A later call sees the value of entry 16 and never the value of entry
            ' 13.
            If Angle1 = DataTables.GetDouble(13) Then Angle1 = DataTables.GetDouble(16)
            ' The geometry gets -Angle1 while AngleDimension2 gets +Angle2. The label in both
            ' cases uses the unsigned member.
            AngleDimension1 = DimensionFactory.Create(AnchorPointReader.Read(Curve7), projectionvector, New Vector3d(DataTables.GetDouble(27), DataTables.GetDouble(13), DataTables.GetDouble(13)), DrawingScale * DataTables.GetDouble(707), -Angle1, DrawingScale * DataTables.GetDouble(225))
            ' Any Angle1 equal to entry 16, set by the substitution above or already stored, gets
            ' the fixed text 78221 and no number. Only values that differ from entry 16 reach the
            ' rounding in the Else branch.
            If Angle1 = DataTables.GetDouble(16) Then
                ' Text 78221 stands alone here with no suffix, while the numeric Else branch
                ' appends text 78209.
                DrawingAttributeSetter.SetText(AngleDimension1, StringTable.GetText(78221))
            Else
                ' The angle is scaled by entry 32 over entry 31 and then rounded to integer entry
                ' 2 digits. The label uses the stored Angle1, so the minus sign passed to the
                ' geometry never appears in the text.
                DrawingAttributeSetter.SetText(AngleDimension1, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle1 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
            ' Angle2 follows the same rule as Angle1. A stored entry 13 is overwritten in the
            ' member with entry 16 before the geometry is built, so AngleDimension2 is created
            ' with the substituted value.
            If Angle2 = DataTables.GetDouble(13) Then Angle2 = DataTables.GetDouble(16)
            ' AngleDimension2 uses the same direction (entries 27, 13, 13), radius factor entry
            ' 707 and last factor entry 225 as AngleDimension1. Only the anchor, read from Curve8
            ' instead of Curve7, and the sign of the angle differ.
            AngleDimension2 = DimensionFactory.Create(AnchorPointReader.Read(Curve8), projectionvector, New Vector3d(DataTables.GetDouble(27), DataTables.GetDouble(13), DataTables.GetDouble(13)), DrawingScale * DataTables.GetDouble(707), Angle2, DrawingScale * DataTables.GetDouble(225))
            If Angle2 = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(AngleDimension2, StringTable.GetText(78221))
            Else
                ' The conversion applies entry 32 over entry 31 to the raw angle and only then
                ' passes the result to SingletonHolder464.Round. The rounding acts on the
                ' converted value, not on Angle2 itself.
                DrawingAttributeSetter.SetText(AngleDimension2, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle2 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
            ' The return value is not checked, so the arc used below is whatever arcA holds after
            ' the call. arcPoint is derived from the arc's start point and the centre-to-start
            ' vector.
            ArcReader.TryGetArc(Curve9, arcA)
            ' CurveFactory2 receives the start point of arcA and then its end point, while the
            ' annotation below gets the end before the start. arcPoint is computed from the start
            ' point and that start-to-end value and is passed last.
            arcPoint = MidpointCalculator.Calculate(ArcStartPointReader.Read(arcA), CurveFactory2.Create(ArcStartPointReader.Read(arcA), ArcEndPointReader.Read(arcA)))
            ' The centre is passed before the start point, with arcPoint last. All five radius
            ' dimensions use this order and the same centerpoint plane.
            RadiusDimension1 = AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), centerpoint, ArcEndPointReader.Read(arcA), ArcStartPointReader.Read(arcA), arcPoint)
            ' RadiusDimension1's text comes from the Radius1 member, not from arcA. Unlike
            ' RadiusDimension4 and RadiusDimension5, there is no Nothing check before SetText
            ' here.
            DrawingAttributeSetter.SetText(RadiusDimension1, NumberFormatter.Format(SingletonHolder464.Round(Radius1, DataTables.GetInt(2))))
        ElseIf DimensionType = DataTables.GetDouble(58) Then
            ' The point sits OffsetX1 left of and OffsetY1 above Point12. For example, with
            ' Point12 at (10, 5), OffsetX1 = 3 and OffsetY1 = 2, upperPoint1 is (7, 7).
            upperPoint1 = New Point3d(PointXReader2.GetX(Point12) - OffsetX1, PointYReader2.GetY(Point12) + OffsetY1, DataTables.GetDouble(13))
            ' The direction argument runs from upperPoint1 to (Point12.X, upperPoint1.Y). In the
            ' example that is (7, 7) to (10, 7), a span of 3 that matches the OffsetX1 label.
            Dimension25 = ArrowGeometryFactory.Create(upperPoint1, Point12, projectionvector, DataTables.GetDouble(14) * DrawingScale, CurveFactory2.Create(upperPoint1, New Point3d(PointXReader2.GetX(Point12), PointYReader2.GetY(upperPoint1), DataTables.GetDouble(13))))
            ' Dimension25 uses offset entry 14 in all three branches that build it, and its text
            ' is OffsetX1 rounded, with no suffix.
            DrawingAttributeSetter.SetText(Dimension25, NumberFormatter.Format(SingletonHolder464.Round(OffsetX1, DataTables.GetInt(2))))
            ' The direction argument runs from upperPoint1 to (upperPoint1.X, Point12.Y). In the
            ' example that is (7, 7) to (7, 5), a span of 2 that matches the OffsetY1 label.
            Dimension26 = ArrowGeometryFactory.Create(upperPoint1, Point12, projectionvector, DataTables.GetDouble(2) * DrawingScale, CurveFactory2.Create(upperPoint1, New Point3d(PointXReader2.GetX(upperPoint1), PointYReader2.GetY(Point12), DataTables.GetDouble(13))))
            ' Dimension25 and Dimension26 both start at upperPoint1 and end at Point12. Only their
            ' last argument tells the horizontal measurement from the vertical one.
            DrawingAttributeSetter.SetText(Dimension26, NumberFormatter.Format(SingletonHolder464.Round(OffsetY1, DataTables.GetInt(2))))
            ' The point mirrors upperPoint1 below Point12. With Point12 at (10, 5), OffsetX2 = 4
            ' and OffsetY2 = 1, lowerPoint1 is (6, 4). Dimension27 then spans 4 horizontally and
            ' Dimension28 spans 1 vertically.
            lowerPoint1 = New Point3d(PointXReader2.GetX(Point12) - OffsetX2, PointYReader2.GetY(Point12) - OffsetY2, DataTables.GetDouble(13))
            ' Dimension27 takes offset entry 26 in all three branches. Only the vertical
            ' dimensions, Dimension26 and Dimension28, switch scale entries by type.
            Dimension27 = ArrowGeometryFactory.Create(lowerPoint1, Point12, projectionvector, DataTables.GetDouble(26) * DrawingScale, CurveFactory2.Create(lowerPoint1, New Point3d(PointXReader2.GetX(Point12), PointYReader2.GetY(lowerPoint1), DataTables.GetDouble(13))))
            DrawingAttributeSetter.SetText(Dimension27, NumberFormatter.Format(SingletonHolder464.Round(OffsetX2, DataTables.GetInt(2))))
            ' The vertical offset dimensions use a different scale entry in each branch.
            ' Dimension26 uses entries 2, 49 and 231, and Dimension28 uses entries 708, 709 and
            ' 710. Each branch has to be changed on its own.
            Dimension28 = ArrowGeometryFactory.Create(lowerPoint1, Point12, projectionvector, DataTables.GetDouble(708) * DrawingScale, CurveFactory2.Create(lowerPoint1, New Point3d(PointXReader2.GetX(lowerPoint1), PointYReader2.GetY(Point12), DataTables.GetDouble(13))))
            DrawingAttributeSetter.SetText(Dimension28, NumberFormatter.Format(SingletonHolder464.Round(OffsetY2, DataTables.GetInt(2))))
            ' These members are the same ones the entry 21 and entry 1 branches fill from Curve7
            ' and Curve8. After this branch they describe Curve10 and Curve11.
            Dimension21 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(0))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(0)))))
            ' From here the entry 58 branch repeats, line for line, the Curve10 and Curve11 block
            ' that the entry 5 and entry 53 branches also contain.
            DrawingAttributeSetter.SetText(Dimension21, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length21, DataTables.GetInt(2))), StringTable.GetText(78223)))
            Dimension22 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension22, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length22, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve19 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2)))))
            EdgeCurve20 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4)))))
            EdgeCurve21 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(1)))))
            Dimension23 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(0))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension23, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length23, DataTables.GetInt(2))), StringTable.GetText(78223)))
            ' Dimension24 again lists the point at integer entry 4 before the one at entry 1, the
            ' same order as in the Curve8 branches.
            Dimension24 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(1))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension24, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length24, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve22 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2)))))
            EdgeCurve23 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4)))))
            EdgeCurve24 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(1)))))
            ' The entry 58, 5 and 53 branches each contain this Angle3 and Angle4 handling. The
            ' three copies are identical, so a change in one has to be copied to the other two.
            If Angle3 = DataTables.GetDouble(13) Then Angle3 = DataTables.GetDouble(16)
            ' AngleDimension3 and AngleDimension6 take unitvector. Every other dimension takes
            ' projectionvector, so only these two follow the normalization step.
            AngleDimension3 = DimensionFactory.Create(AnchorPointReader.Read(Curve10), unitvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), DataTables.GetDouble(10) * DrawingScale, Angle3, DrawingScale / DataTables.GetDouble(534))
            If Angle3 = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(AngleDimension3, StringTable.GetText(78221))
            Else
                DrawingAttributeSetter.SetText(AngleDimension3, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle3 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
            If Angle4 = DataTables.GetDouble(13) Then Angle4 = DataTables.GetDouble(16)
            ' AngleDimension4 differs from AngleDimension3 in three arguments: projectionvector
            ' instead of unitvector, an anchor from Curve11, and radius factor entry 92 instead of
            ' entry 10. Both use direction (entries 21, 13, 13) and DrawingScale over entry 534.
            AngleDimension4 = DimensionFactory.Create(AnchorPointReader.Read(Curve11), projectionvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), DataTables.GetDouble(92) * DrawingScale, Angle4, DrawingScale / DataTables.GetDouble(534))
            If Angle4 = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(AngleDimension4, StringTable.GetText(78221))
            Else
                DrawingAttributeSetter.SetText(AngleDimension4, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle4 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
            ' Curve12 and Curve13 give radius dimensions only for the entry 58 type.
            ArcReader.TryGetArc(Curve12, arcB)
            ' arcPoint now comes from arcB and replaces any value from an earlier block.
            ' RadiusDimension2 reads it immediately below.
            arcPoint = MidpointCalculator.Calculate(ArcStartPointReader.Read(arcB), CurveFactory2.Create(ArcStartPointReader.Read(arcB), ArcEndPointReader.Read(arcB)))
            ' doc is read only through AnnotationDocumentFactory.Create in the five radius calls.
            ' Create and Wrap are called again for each radius dimension, not once per DrawSheet.
            RadiusDimension2 = AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), centerpoint, ArcEndPointReader.Read(arcB), ArcStartPointReader.Read(arcB), arcPoint)
            ' Radius2 and Radius3 supply the label text, so the numbers shown depend on those
            ' members and not on the arcs read from Curve12 and Curve13.
            DrawingAttributeSetter.SetText(RadiusDimension2, NumberFormatter.Format(SingletonHolder464.Round(Radius2, DataTables.GetInt(2))))
            ' Curve13 goes through the same three steps as Curve12, and arcC is used nowhere else.
            ArcReader.TryGetArc(Curve13, arcC)
            arcPoint = MidpointCalculator.Calculate(ArcStartPointReader.Read(arcC), CurveFactory2.Create(ArcStartPointReader.Read(arcC), ArcEndPointReader.Read(arcC)))
            RadiusDimension3 = AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), centerpoint, ArcEndPointReader.Read(arcC), ArcStartPointReader.Read(arcC), arcPoint)
            DrawingAttributeSetter.SetText(RadiusDimension3, NumberFormatter.Format(SingletonHolder464.Round(Radius3, DataTables.GetInt(2))))
        ElseIf DimensionType = DataTables.GetDouble(5) Then
            ' upperPoint2 is computed exactly like upperPoint1, from Point12, OffsetX1 and
            ' OffsetY1. The entry 5 type therefore places the ends of Dimension25 and Dimension26
            ' at the same points as entry 58 does.
            upperPoint2 = New Point3d(PointXReader2.GetX(Point12) - OffsetX1, PointYReader2.GetY(Point12) + OffsetY1, DataTables.GetDouble(13))
            ' Dimension25 here matches the entry 58 call except that it starts at upperPoint2.
            Dimension25 = ArrowGeometryFactory.Create(upperPoint2, Point12, projectionvector, DataTables.GetDouble(14) * DrawingScale, CurveFactory2.Create(upperPoint2, New Point3d(PointXReader2.GetX(Point12), PointYReader2.GetY(upperPoint2), DataTables.GetDouble(13))))
            DrawingAttributeSetter.SetText(Dimension25, NumberFormatter.Format(SingletonHolder464.Round(OffsetX1, DataTables.GetInt(2))))
            ' Dimension26 takes offset entry 49 in this branch. It takes entry 2 for the entry 58
            ' type and entry 231 for entry 53.
            Dimension26 = ArrowGeometryFactory.Create(upperPoint2, Point12, projectionvector, DataTables.GetDouble(49) * DrawingScale, CurveFactory2.Create(upperPoint2, New Point3d(PointXReader2.GetX(upperPoint2), PointYReader2.GetY(Point12), DataTables.GetDouble(13))))
            DrawingAttributeSetter.SetText(Dimension26, NumberFormatter.Format(SingletonHolder464.Round(OffsetY1, DataTables.GetInt(2))))
            ' lowerPoint2 sits OffsetX2 left of and OffsetY2 below Point12, exactly as lowerPoint1
            ' does.
            lowerPoint2 = New Point3d(PointXReader2.GetX(Point12) - OffsetX2, PointYReader2.GetY(Point12) - OffsetY2, DataTables.GetDouble(13))
            Dimension27 = ArrowGeometryFactory.Create(lowerPoint2, Point12, projectionvector, DataTables.GetDouble(26) * DrawingScale, CurveFactory2.Create(lowerPoint2, New Point3d(PointXReader2.GetX(Point12), PointYReader2.GetY(lowerPoint2), DataTables.GetDouble(13))))
            DrawingAttributeSetter.SetText(Dimension27, NumberFormatter.Format(SingletonHolder464.Round(OffsetX2, DataTables.GetInt(2))))
            ' Dimension28 takes entry 709 here. It takes entry 708 for the entry 58 type and entry
            ' 710 for entry 53.
            Dimension28 = ArrowGeometryFactory.Create(lowerPoint2, Point12, projectionvector, DataTables.GetDouble(709) * DrawingScale, CurveFactory2.Create(lowerPoint2, New Point3d(PointXReader2.GetX(lowerPoint2), PointYReader2.GetY(Point12), DataTables.GetDouble(13))))
            DrawingAttributeSetter.SetText(Dimension28, NumberFormatter.Format(SingletonHolder464.Round(OffsetY2, DataTables.GetInt(2))))
            Dimension21 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(0))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension21, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length21, DataTables.GetInt(2))), StringTable.GetText(78223)))
            Dimension22 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension22, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length22, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve19 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2)))))
            EdgeCurve20 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4)))))
            EdgeCurve21 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(1)))))
            Dimension23 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(0))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension23, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length23, DataTables.GetInt(2))), StringTable.GetText(78223)))
            Dimension24 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(1))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension24, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length24, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve22 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2)))))
            EdgeCurve23 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4)))))
            EdgeCurve24 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(1)))))
            ' Dimension29–32 and EdgeCurve25–30 are assigned only for the entry 5 and entry 53
            ' types. Every other type leaves them as they were.
            Dimension29 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(0))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(0)))))
            ' Dimension29 to Dimension32 are labelled with Length25 to Length28, so from here on
            ' the dimension and length member numbers differ by four.
            DrawingAttributeSetter.SetText(Dimension29, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length25, DataTables.GetInt(2))), StringTable.GetText(78223)))
            ' In this branch Dimension30 and Dimension32 use entry 263 as the offset factor, while
            ' Dimension29 and Dimension31 use entry 92. The entry 53 branch splits them
            ' differently.
            Dimension30 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(4))), projectionvector, -DrawingScale * DataTables.GetDouble(263), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(4)))))
            ' Between the entry 5 and entry 53 branches, only Dimension30 and Dimension31 change
            ' offset factor. Dimension29 keeps entry 92 and Dimension32 keeps entry 263 in both.
            DrawingAttributeSetter.SetText(Dimension30, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length26, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve25 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(2)))))
            EdgeCurve26 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(4)))))
            EdgeCurve27 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(1)))))
            ' Dimension31 and Dimension32 take positive offsets and Dimension29 and Dimension30
            ' negative ones, the same sign split as Dimension21–24.
            Dimension31 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(0))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension31, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length27, DataTables.GetInt(2))), StringTable.GetText(78223)))
            ' Dimension32 gives entry 1 before entry 4 both for its points and for its last
            ' argument, unlike Dimension24.
            Dimension32 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(4))), projectionvector, DrawingScale * DataTables.GetDouble(263), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension32, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length28, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve28 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(2)))))
            EdgeCurve29 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(4)))))
            EdgeCurve30 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(1)))))
            ' Only one branch runs per call. The substitution here still changes the Angle3 member
            ' for every later call and every type.
            If Angle3 = DataTables.GetDouble(13) Then Angle3 = DataTables.GetDouble(16)
            AngleDimension3 = DimensionFactory.Create(AnchorPointReader.Read(Curve10), unitvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), DataTables.GetDouble(10) * DrawingScale, Angle3, DrawingScale / DataTables.GetDouble(534))
            If Angle3 = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(AngleDimension3, StringTable.GetText(78221))
            Else
                DrawingAttributeSetter.SetText(AngleDimension3, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle3 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
            If Angle4 = DataTables.GetDouble(13) Then Angle4 = DataTables.GetDouble(16)
            AngleDimension4 = DimensionFactory.Create(AnchorPointReader.Read(Curve11), projectionvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), DataTables.GetDouble(92) * DrawingScale, Angle4, DrawingScale / DataTables.GetDouble(534))
            If Angle4 = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(AngleDimension4, StringTable.GetText(78221))
            Else
                DrawingAttributeSetter.SetText(AngleDimension4, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle4 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
        ElseIf DimensionType = DataTables.GetDouble(53) Then
            ' upperPoint3 repeats the same arithmetic a third time. The three branches differ only
            ' in their vertical offset entries and in the extra curves they read: Curve12 and
            ' Curve13 for entry 58, Curve14 and Curve15 for entries 5 and 53.
            upperPoint3 = New Point3d(PointXReader2.GetX(Point12) - OffsetX1, PointYReader2.GetY(Point12) + OffsetY1, DataTables.GetDouble(13))
            Dimension25 = ArrowGeometryFactory.Create(upperPoint3, Point12, projectionvector, DataTables.GetDouble(14) * DrawingScale, CurveFactory2.Create(upperPoint3, New Point3d(PointXReader2.GetX(Point12), PointYReader2.GetY(upperPoint3), DataTables.GetDouble(13))))
            DrawingAttributeSetter.SetText(Dimension25, NumberFormatter.Format(SingletonHolder464.Round(OffsetX1, DataTables.GetInt(2))))
            Dimension26 = ArrowGeometryFactory.Create(upperPoint3, Point12, projectionvector, DataTables.GetDouble(231) * DrawingScale, CurveFactory2.Create(upperPoint3, New Point3d(PointXReader2.GetX(upperPoint3), PointYReader2.GetY(Point12), DataTables.GetDouble(13))))
            DrawingAttributeSetter.SetText(Dimension26, NumberFormatter.Format(SingletonHolder464.Round(OffsetY1, DataTables.GetInt(2))))
            lowerPoint3 = New Point3d(PointXReader2.GetX(Point12) - OffsetX2, PointYReader2.GetY(Point12) - OffsetY2, DataTables.GetDouble(13))
            Dimension27 = ArrowGeometryFactory.Create(lowerPoint3, Point12, projectionvector, DataTables.GetDouble(26) * DrawingScale, CurveFactory2.Create(lowerPoint3, New Point3d(PointXReader2.GetX(Point12), PointYReader2.GetY(lowerPoint3), DataTables.GetDouble(13))))
            DrawingAttributeSetter.SetText(Dimension27, NumberFormatter.Format(SingletonHolder464.Round(OffsetX2, DataTables.GetInt(2))))
            Dimension28 = ArrowGeometryFactory.Create(lowerPoint3, Point12, projectionvector, DataTables.GetDouble(710) * DrawingScale, CurveFactory2.Create(lowerPoint3, New Point3d(PointXReader2.GetX(lowerPoint3), PointYReader2.GetY(Point12), DataTables.GetDouble(13))))
            DrawingAttributeSetter.SetText(Dimension28, NumberFormatter.Format(SingletonHolder464.Round(OffsetY2, DataTables.GetInt(2))))
            Dimension21 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(0))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension21, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length21, DataTables.GetInt(2))), StringTable.GetText(78223)))
            Dimension22 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension22, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length22, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve19 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2)))))
            EdgeCurve20 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4)))))
            EdgeCurve21 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve10), DataTables.GetInt(1)))))
            Dimension23 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(0))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension23, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length23, DataTables.GetInt(2))), StringTable.GetText(78223)))
            Dimension24 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(1))), projectionvector, DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension24, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length24, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve22 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2)))))
            EdgeCurve23 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4)))))
            EdgeCurve24 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve11), DataTables.GetInt(1)))))
            ' Dimension29 to Dimension32 and EdgeCurve25–30 are built here from Curve14 and
            ' Curve15 as in the entry 5 branch, apart from the offset factors of Dimension30 and
            ' Dimension31.
            Dimension29 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(0))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension29, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length25, DataTables.GetInt(2))), StringTable.GetText(78223)))
            Dimension30 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(4))), projectionvector, -DrawingScale * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension30, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length26, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve25 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(2)))))
            EdgeCurve26 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(4)))))
            EdgeCurve27 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve14), DataTables.GetInt(1)))))
            ' In the entry 53 branch Dimension31 and Dimension32 use entry 263, and Dimension29
            ' and Dimension30 use entry 92. This is not the same split as the entry 5 branch.
            Dimension31 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(0))), projectionvector, DrawingScale * DataTables.GetDouble(263), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(0)))))
            DrawingAttributeSetter.SetText(Dimension31, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length27, DataTables.GetInt(2))), StringTable.GetText(78223)))
            Dimension32 = ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(4))), projectionvector, DrawingScale * DataTables.GetDouble(263), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(4)))))
            DrawingAttributeSetter.SetText(Dimension32, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Length28, DataTables.GetInt(2))), StringTable.GetText(78223)))
            EdgeCurve28 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(2)))))
            EdgeCurve29 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(4)))))
            EdgeCurve30 = CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.Select(Curve15), DataTables.GetInt(1)))))
            ' The entry 53 branch ends with the same Angle3 and Angle4 handling as the entry 58
            ' and entry 5 branches, and it builds no radius dimensions of its own.
            If Angle3 = DataTables.GetDouble(13) Then Angle3 = DataTables.GetDouble(16)
            AngleDimension3 = DimensionFactory.Create(AnchorPointReader.Read(Curve10), unitvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), DataTables.GetDouble(10) * DrawingScale, Angle3, DrawingScale / DataTables.GetDouble(534))
            If Angle3 = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(AngleDimension3, StringTable.GetText(78221))
            Else
                DrawingAttributeSetter.SetText(AngleDimension3, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle3 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
            If Angle4 = DataTables.GetDouble(13) Then Angle4 = DataTables.GetDouble(16)
            AngleDimension4 = DimensionFactory.Create(AnchorPointReader.Read(Curve11), projectionvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), DataTables.GetDouble(92) * DrawingScale, Angle4, DrawingScale / DataTables.GetDouble(534))
            If Angle4 = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(AngleDimension4, StringTable.GetText(78221))
            Else
                DrawingAttributeSetter.SetText(AngleDimension4, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle4 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
        End If

        ' markerPoint is assigned only when ShowMarker is set. It is read only inside that block.
        Dim markerPoint As Point3d
        ' With ShowMarker off, Dimension33 to Dimension35 are not assigned and keep whatever a
        ' previous call left in them. Nothing else in the method reads anything this block
        ' produces.
        If ShowMarker Then
            ' The marker is offset from Point13.X by MarkerOffsetX, and its Y is entry 13 plus
            ' MarkerOffsetY. With Point13.X = 40, MarkerOffsetX = 6 and MarkerOffsetY = 8, the
            ' offset from entry 13 in Y is 8 and the X is 46.
            markerPoint = New Point3d(PointXReader2.GetX(Point13) + MarkerOffsetX, DataTables.GetDouble(13) + MarkerOffsetY, DataTables.GetDouble(13))
            ' The arrow is centred on markerPoint and extends MarkerLength / entry 1 each way. The
            ' label shows MarkerLength itself.
            Dimension33 = ArrowGeometryFactory.Create(New Point3d(PointXReader2.GetX(markerPoint), PointYReader2.GetY(markerPoint) - MarkerLength / DataTables.GetDouble(1), DataTables.GetDouble(13)), New Point3d(PointXReader2.GetX(markerPoint), PointYReader2.GetY(markerPoint) + MarkerLength / DataTables.GetDouble(1), DataTables.GetDouble(13)), projectionvector, DataTables.GetDouble(15) * DrawingScale, UnitVectorProvider.Get())
            ' The arrow's ends lie at markerPoint.Y minus and plus MarkerLength divided by entry
            ' 1, so the span is twice that quotient. If the quotient were 5 and markerPoint.Y were
            ' 20, the ends would lie at Y 15 and Y 25. Entry 1 read as a double is also the
            ' DimensionType value of the branch that builds AngleDimension1, so changing it
            ' affects both.
            DrawingAttributeSetter.SetText(Dimension33, NumberFormatter.Format(SingletonHolder464.Round(MarkerLength, DataTables.GetInt(2))))
            ' The target shares Y entry 13 with the base of markerPoint's Y, so the measured
            ' vertical gap is exactly MarkerOffsetY. That is the value the label shows.
            Dimension34 = ArrowGeometryFactory.Create(markerPoint, New Point3d(PointXReader2.GetX(Point13), DataTables.GetDouble(13), CoordinateZ.GetZ(Point13)), projectionvector, DataTables.GetDouble(13) * DrawingScale, UnitVectorProvider.Get())
            ' Dimension34 and Dimension35 both take offset entry 13 times DrawingScale.
            ' Dimension33 takes entry 15, the same factor as Dimension8. Dimension34 ends at
            ' Point13's X and Z with Y set to entry 13, not at Point13 itself.
            DrawingAttributeSetter.SetText(Dimension34, NumberFormatter.Format(SingletonHolder464.Round(MarkerOffsetY, DataTables.GetInt(2))))
            ' The X gap from markerPoint to Point13 is exactly MarkerOffsetX, which is the value
            ' the label shows.
            Dimension35 = ArrowGeometryFactory.Create(markerPoint, Point13, projectionvector, DataTables.GetDouble(13) * DrawingScale, DefaultPlaneFactory.Create())
            ' Dimension33 and Dimension34 pass UnitVectorProvider.Get() as their last argument,
            ' while Dimension35 passes DefaultPlaneFactory.Create().
            DrawingAttributeSetter.SetText(Dimension35, NumberFormatter.Format(SingletonHolder464.Round(MarkerOffsetX, DataTables.GetInt(2))))
        End If

        ' This is the same flag test that guards Dimension8. No line between the two tests assigns
        ' DimensionType.
        If If(DimensionType = DataTables.GetDouble(27), 1, 0) = DataTables.GetInt(0) Then
            If Angle5 = DataTables.GetDouble(13) Then Angle5 = DataTables.GetDouble(16)
            ' AngleDimension5 is anchored on Curve16, the same curve whose arc RadiusDimension4
            ' reads at the end of the method. Like AngleDimension3, it uses radius factor entry
            ' 10.
            AngleDimension5 = DimensionFactory.Create(AnchorPointReader.Read(Curve16), projectionvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), DataTables.GetDouble(10) * DrawingScale, Angle5, DrawingScale / DataTables.GetDouble(534))
            If Angle5 = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(AngleDimension5, StringTable.GetText(78221))
            Else
                DrawingAttributeSetter.SetText(AngleDimension5, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle5 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
            If Angle6 = DataTables.GetDouble(13) Then Angle6 = DataTables.GetDouble(16)
            ' Apart from unitvector and the anchor on Curve17, the curve that RadiusDimension5
            ' later measures, this call's arguments match AngleDimension5's.
            AngleDimension6 = DimensionFactory.Create(AnchorPointReader.Read(Curve17), unitvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), DataTables.GetDouble(10) * DrawingScale, Angle6, DrawingScale / DataTables.GetDouble(534))
            If Angle6 = DataTables.GetDouble(16) Then
                ' For Angle6–14 the placeholder is integer entry 0 plus the angle suffix 78209.
                ' Angle1–5 use the separate text 78221 instead. A change to one placeholder does
                ' not carry over to the other group.
                DrawingAttributeSetter.SetText(AngleDimension6, TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetText(78209)))
            Else
                DrawingAttributeSetter.SetText(AngleDimension6, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle6 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
            ' AngleDimension7, 8, 11, 12, 13 and 14 share radius factor entry 373. AngleDimension9
            ' takes its radius from Point14 and Point3, and AngleDimension10 uses entry 232.
            If Angle7 = DataTables.GetDouble(13) Then Angle7 = DataTables.GetDouble(16)
            ' AngleDimension7 and AngleDimension8 sit at the two ends of Dimension7, which are
            ' Point1 and Point2. They take opposite angle signs.
            AngleDimension7 = DimensionFactory.Create(Point1, projectionvector, New Vector3d(DataTables.GetDouble(27), DataTables.GetDouble(13), DataTables.GetDouble(13)), DrawingScale * DataTables.GetDouble(373), Angle7, DrawingScale / DataTables.GetDouble(534))
            If Angle7 = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(AngleDimension7, TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetText(78209)))
            Else
                DrawingAttributeSetter.SetText(AngleDimension7, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle7 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
            If Angle8 = DataTables.GetDouble(13) Then Angle8 = DataTables.GetDouble(16)
            ' Apart from the anchor, Point2 instead of Point1, and the negated angle, this call
            ' repeats AngleDimension7's direction, radius factor and last factor.
            AngleDimension8 = DimensionFactory.Create(Point2, projectionvector, New Vector3d(DataTables.GetDouble(27), DataTables.GetDouble(13), DataTables.GetDouble(13)), DrawingScale * DataTables.GetDouble(373), -Angle8, DrawingScale / DataTables.GetDouble(534))
            If Angle8 = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(AngleDimension8, TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetText(78209)))
            Else
                DrawingAttributeSetter.SetText(AngleDimension8, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle8 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
            End If
        End If

        ' Angle9 to Angle14 are handled on every call, outside all type and flag tests. Angle9 is
        ' substituted before AngleDimension11 and AngleDimension12 compute their direction vectors
        ' from it. Moving this substitution below those calls would let them read an unsubstituted
        ' entry 13 while the label here shows entry 16.
        If Angle9 = DataTables.GetDouble(13) Then Angle9 = DataTables.GetDouble(16)
        ' The radius comes from Point14 and Point3, not from DrawingScale, so this arc follows the
        ' model geometry rather than the sheet scale.
        AngleDimension9 = DimensionFactory.Create(Point3, projectionvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), VectorLength.Get(CurveFactory2.Create(Point14, Point3)), -Angle9, DrawingScale / DataTables.GetDouble(534))
        If Angle9 = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AngleDimension9, TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetText(78209)))
        Else
            DrawingAttributeSetter.SetText(AngleDimension9, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle9 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
        End If
        ' AngleDimension10 is anchored at Point15, which no other dimension uses.
        If Angle10 = DataTables.GetDouble(13) Then Angle10 = DataTables.GetDouble(16)
        ' The last argument is DrawingScale times entry 92. The other angle dimensions in this
        ' section divide DrawingScale by entry 534.
        AngleDimension10 = DimensionFactory.Create(Point15, projectionvector, New Vector3d(DataTables.GetDouble(27), DataTables.GetDouble(13), DataTables.GetDouble(13)), DrawingScale * DataTables.GetDouble(232), Angle10, DrawingScale * DataTables.GetDouble(92))
        If Angle10 = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AngleDimension10, TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetText(78209)))
        Else
            DrawingAttributeSetter.SetText(AngleDimension10, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle10 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
        End If
        ' Angle11 and Angle12 label the angles at Point8 and Point9, the start points of
        ' Dimension3 and Dimension4.
        If Angle11 = DataTables.GetDouble(13) Then Angle11 = DataTables.GetDouble(16)
        ' The direction is built from Angle9 through SingletonHolder14 and the negated
        ' SingletonHolder520 result, with Z from entry 13. The geometry of AngleDimension11 and
        ' AngleDimension12 therefore changes whenever Angle9 changes, although their labels show
        ' Angle11 and Angle12.
        AngleDimension11 = DimensionFactory.Create(Point8, projectionvector, New Vector3d(SingletonHolder14.Apply(Angle9), -SingletonHolder520.Apply(Angle9), DataTables.GetDouble(13)), DrawingScale * DataTables.GetDouble(373), -Angle11, DrawingScale / DataTables.GetDouble(534))
        If Angle11 = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AngleDimension11, TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetText(78209)))
        Else
            DrawingAttributeSetter.SetText(AngleDimension11, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle11 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
        End If
        If Angle12 = DataTables.GetDouble(13) Then Angle12 = DataTables.GetDouble(16)
        ' AngleDimension12 repeats AngleDimension11's direction and radius factor but is anchored
        ' at Point9 and takes +Angle12 instead of a negated angle.
        AngleDimension12 = DimensionFactory.Create(Point9, projectionvector, New Vector3d(SingletonHolder14.Apply(Angle9), -SingletonHolder520.Apply(Angle9), DataTables.GetDouble(13)), DrawingScale * DataTables.GetDouble(373), Angle12, DrawingScale / DataTables.GetDouble(534))
        If Angle12 = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AngleDimension12, TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetText(78209)))
        Else
            DrawingAttributeSetter.SetText(AngleDimension12, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle12 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
        End If
        If Angle13 = DataTables.GetDouble(13) Then Angle13 = DataTables.GetDouble(16)
        ' AngleDimension13 and AngleDimension14 are anchored at Point5 and Point7, the start
        ' points of Dimension1 and Dimension2, and both negate their angles.
        AngleDimension13 = DimensionFactory.Create(Point5, projectionvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), DrawingScale * DataTables.GetDouble(373), -Angle13, DrawingScale / DataTables.GetDouble(534))
        If Angle13 = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AngleDimension13, TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetText(78209)))
        Else
            DrawingAttributeSetter.SetText(AngleDimension13, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle13 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
        End If
        If Angle14 = DataTables.GetDouble(13) Then Angle14 = DataTables.GetDouble(16)
        ' AngleDimension14 uses the fixed direction (entries 21, 13, 13), as AngleDimension13
        ' does, not the Angle9-based direction of AngleDimension11 and AngleDimension12.
        AngleDimension14 = DimensionFactory.Create(Point7, projectionvector, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), DrawingScale * DataTables.GetDouble(373), -Angle14, DrawingScale / DataTables.GetDouble(534))
        If Angle14 = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AngleDimension14, TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetText(78209)))
        Else
            DrawingAttributeSetter.SetText(AngleDimension14, TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Angle14 * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetText(78209)))
        End If

        ' These two radius dimensions are built outside every type test, so they are refreshed on
        ' each call. They use Curve16 and Curve17, which also anchor AngleDimension5 and
        ' AngleDimension6.
        ArcReader.TryGetArc(Curve16, arcD)
        ' arcPoint is recomputed from arcD here, replacing any point left by arcA, arcB or arcC in
        ' the branch above.
        arcPoint = MidpointCalculator.Calculate(ArcStartPointReader.Read(arcD), CurveFactory2.Create(ArcStartPointReader.Read(arcD), ArcEndPointReader.Read(arcD)))
        ' RadiusDimension4 is built with the same plane, annotation type and end-then-start point
        ' order as the radius dimensions in the branches.
        RadiusDimension4 = AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), centerpoint, ArcEndPointReader.Read(arcD), ArcStartPointReader.Read(arcD), arcPoint)
        ' If the factory returns Nothing, an empty RadialDimension takes its place. The label can
        ' still be set and the member is never left as Nothing.
        If RadiusDimension4 Is Nothing Then RadiusDimension4 = New RadialDimension()
        ' The text is Radius4 rounded. It is set whether the annotation came from the factory or
        ' from the fallback above.
        DrawingAttributeSetter.SetText(RadiusDimension4, NumberFormatter.Format(SingletonHolder464.Round(Radius4, DataTables.GetInt(2))))
        ' Curve17's arc goes through the same steps as Curve16's. The two blocks differ only in
        ' the curve, the arc local, the member and Radius5.
        ArcReader.TryGetArc(Curve17, arcE)
        arcPoint = MidpointCalculator.Calculate(ArcStartPointReader.Read(arcE), CurveFactory2.Create(ArcStartPointReader.Read(arcE), ArcEndPointReader.Read(arcE)))
        RadiusDimension5 = AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), centerpoint, ArcEndPointReader.Read(arcE), ArcStartPointReader.Read(arcE), arcPoint)
        If RadiusDimension5 Is Nothing Then RadiusDimension5 = New RadialDimension()
        DrawingAttributeSetter.SetText(RadiusDimension5, NumberFormatter.Format(SingletonHolder464.Round(Radius5, DataTables.GetInt(2))))
        ' All results are left in the class members, and this return value is always Nothing.
        Return Nothing
    End Function

End Class
