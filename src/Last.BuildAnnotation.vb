' Builds the annotation geometry for a Last instance in a Rhino document: a linear dimension
' between the Holder331 and Holder333 anchors, three offset dimensions from the Holder102 point
' and the Holder106 anchor, edge dimensions and outline lines for each of the control-point sets
' Holder331 to Holder334, an angle dimension, and one annotation created in doc. Each result is
' handed to a setter on Me. It is then labelled by reading it back through the matching reader and
' passing a rounded, formatted measure to DrawingAttributeSetter.SetText. Constants, point indices
' and label strings all come from DataTables and StringTable by index, so every piece's shape
' depends on those table entries. The stored angle value on Me may be rewritten before the angle
' dimension is built.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last
    ''' <summary>
    ''' doc is used only at the end, to create the document wrapper for the final annotation. All
    ''' other geometry depends only on values held on Me and on the shared tables. Results reach the
    ''' caller through setters on Me, not through a Return statement.
    ''' </summary>
    Friend Function BuildAnnotation(doc As RhinoDoc) As Object
        ' p0, p1 and p2 stay unset until the final annotation block. There p0 is the Holder106
        ' anchor and the other two are derived from it.
        Dim p0, p1, p2 As Point3d
        Dim V As Vector3d

        ' P is read once from Holder319. The same holder later supplies the axis for the offset
        ' lines, so the final annotation and those offsets share one plane.
        Dim P As Plane

        'CÓDIGO DE CONSTRUCCIÓN -----------------------------------------------
        P = Holder319.GetValue(Me)
        ' V is passed to every linear and edge dimension below. Its first two components both come
        ' from double entry 13 and its third from entry 21.
        V = New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))

        ' VectorBetween receives the Holder333 anchor first and the Holder331 anchor second, the
        ' reverse of the endpoint order. The offset is raw entry 13 with no ScaleCalculator2
        ' factor, unlike every later dimension.
        LinearDimensionAdder.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetPoint(Holder331.GetValue(Me)), AnchorPointReader.GetPoint(Holder333.GetValue(Me)), V, DataTables.GetDouble(13), CurveFactory2.VectorBetween(AnchorPointReader.GetPoint(Holder333.GetValue(Me)), AnchorPointReader.GetPoint(Holder331.GetValue(Me)))))
        ' The label is MeasureReader1's value rounded with integer entry 2 as the second argument.
        ' Every numeric label in this method passes that same entry, so changing it changes all of
        ' them together.
        DrawingAttributeSetter.SetText(LinearDimensionReader.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureReader1.GetValue(Me), DataTables.GetInt(2))))

        ' A is a scratch point reused for several unrelated dimensions below.
        Dim A As Point3d

        'Planos Paralelos

        '------------------------------------------------------------------------------------------
        Dim MIL As Rhino.Geometry.NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(Holder102.GetValue(Me), PlaneAxisGetter.GetAxis(Holder319.GetValue(Me)), MeasureReader2.GetValue(Me)))
        ' MIL is a Rhino Line starting at the Holder102 point, running along the axis of the
        ' Holder319 plane with length MeasureReader2, then converted to a NURBS curve. A is the
        ' point AnchorPointReader takes from that curve.
        A = AnchorPointReader.GetPoint(MIL)
        ' The offset is the ScaleCalculator2 value times entry 83, so this dimension's spacing
        ' follows that scale, while the first linear dimension's does not.
        OffsetDimension1Setter.SetValue(Me, ArrowGeometryFactory.Create(Holder102.GetValue(Me), A, V, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83), CurveFactory2.VectorBetween(A, Holder102.GetValue(Me))))
        DrawingAttributeSetter.SetText(OffsetDimension1Reader.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureReader2.GetValue(Me), DataTables.GetInt(2))))
        ' A now holds the Holder106 anchor, and the point taken from MIL is no longer needed.
        A = AnchorPointReader.GetPoint(Holder106.GetValue(Me))
        ' B keeps A's first and third coordinates and adds MeasureReader3 to the second. For
        ' example, A = (1, 2, 3) with a measure of 5 gives B = (1, 7, 3), so this dimension runs
        ' along the Y axis whatever the Holder319 plane is.
        Dim B As Point3d = New Point3d(PointXReader2.GetX(A), PointYReader2.GetY(A) + MeasureReader3.GetValue(Me), CoordinateZ.GetZ(A))
        ' The direction here comes from VectorBuilder.Combine of the two points turned into
        ' vectors, not from CurveFactory2.VectorBetween as in the other offsets. The Holder106
        ' anchor is read again rather than taken from A, which holds the same point.
        OffsetDimension2Setter.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetPoint(Holder106.GetValue(Me)), B, V, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83), VectorBuilder.Combine(VectorFromPointFactory.FromPoint(AnchorPointReader.GetPoint(Holder106.GetValue(Me))), VectorFromPointFactory.FromPoint(B))))
        DrawingAttributeSetter.SetText(OffsetDimension2Reader.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureReader3.GetValue(Me), DataTables.GetInt(2))))

        ' MIL is rebuilt from the same start and axis but with MeasureReader4 as its length,
        ' giving a second point along that axis.
        MIL = CurveConverter2.ToNurbsCurve(New Line(Holder102.GetValue(Me), PlaneAxisGetter.GetAxis(Holder319.GetValue(Me)), MeasureReader4.GetValue(Me)))
        A = AnchorPointReader.GetPoint(MIL)
        ' This has the same construction as the first offset dimension except that the factor is
        ' entry 15 instead of 83. The two dimensions from the same base point can therefore sit at
        ' different distances when those entries differ.
        OffsetDimension3Setter.SetValue(Me, ArrowGeometryFactory.Create(Holder102.GetValue(Me), A, V, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(15), CurveFactory2.VectorBetween(A, Holder102.GetValue(Me))))
        DrawingAttributeSetter.SetText(OffsetDimension3Reader.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureReader4.GetValue(Me), DataTables.GetInt(2))))
        ' Each edge block gets the holder's control points from ControlPointSelector and picks two
        ' of them by index, first integer entries 2 and 0, then 1 and 4. GetPoints is called again
        ' for every item, so the point list is re-read each time.
        Dim dir As Vector3d = CurveFactory2.VectorBetween(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(0))))
        ' V gets the same three entries it received at the start, so edge dimensions use the same
        ' vector as the linear and offset ones.
        V = New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))
        ' For the Holder331 and Holder332 sets the offset product is negated. The Holder333 and
        ' Holder334 sets use it positive, so the two pairs are offset with opposite sign.
        EdgeDimension1Setter.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(0))), V, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), dir))
        ' Edge labels append StringTable entry 78163 after the rounded number. The final
        ' annotation instead puts its string first.
        DrawingAttributeSetter.SetText(EdgeDimension1Reader.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LabelValueReader1.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78163)))

        ' The second edge of the same point set uses the points at integer entries 1 and 4, and
        ' its direction is built from those two.
        dir = CurveFactory2.VectorBetween(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(4))))
        EdgeDimension2Setter.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(4))), V, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), dir))
        DrawingAttributeSetter.SetText(EdgeDimension2Reader.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LabelValueReader2.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78163)))

        ' The three outline lines join the points at entries 0, 2, 4 and 1 in that order. This
        ' forms a chain of three segments from entry 0 to entry 1, which closes only when those
        ' two entries select coinciding points.
        OutlineSide1Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(2))))))
        OutlineSide2Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(4))))))
        OutlineSide3Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder331.GetValue(Me)), DataTables.GetInt(1))))))

        ' Holder332 repeats the Holder331 block with the same indices and negated offset.
        dir = CurveFactory2.VectorBetween(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(0))))
        EdgeDimension3Setter.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(0))), V, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), dir))
        DrawingAttributeSetter.SetText(EdgeDimension3Reader.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LabelValueReader3.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78163)))

        dir = CurveFactory2.VectorBetween(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(4))))
        ' EdgeDimension4 and EdgeDimension8 use entry 25 in place of entry 92, so the second edge
        ' of these two sets can sit at a different distance from the other edges.
        EdgeDimension4Setter.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(4))), V, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(25), dir))
        DrawingAttributeSetter.SetText(EdgeDimension4Reader.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LabelValueReader4.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78163)))

        ' Holder332's outline uses the same index chain as Holder331, and each segment goes to its
        ' own setter.
        OutlineSide4Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(2))))))
        OutlineSide5Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(4))))))
        OutlineSide6Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder332.GetValue(Me)), DataTables.GetInt(1))))))

        ' Holder333 mirrors the Holder331 indices but passes the offset product without negation.
        dir = CurveFactory2.VectorBetween(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(0))))
        EdgeDimension5Setter.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(0))), V, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), dir))
        DrawingAttributeSetter.SetText(EdgeDimension5Reader.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LabelValueReader5.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78163)))

        dir = CurveFactory2.VectorBetween(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(4))))
        EdgeDimension6Setter.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(4))), V, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), dir))
        DrawingAttributeSetter.SetText(EdgeDimension6Reader.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LabelValueReader6.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78163)))

        OutlineSide7Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(2))))))
        OutlineSide8Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(4))))))
        OutlineSide9Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder333.GetValue(Me)), DataTables.GetInt(1))))))

        ' Holder334 repeats the Holder333 block, including the positive offset, except that its
        ' second edge switches to entry 25.
        dir = CurveFactory2.VectorBetween(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(0))))
        EdgeDimension7Setter.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(0))), V, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), dir))
        DrawingAttributeSetter.SetText(EdgeDimension7Reader.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LabelValueReader7.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78163)))

        dir = CurveFactory2.VectorBetween(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(4))))
        EdgeDimension8Setter.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(4))), V, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(25), dir))
        DrawingAttributeSetter.SetText(EdgeDimension8Reader.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LabelValueReader8.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78163)))

        OutlineSide10Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(2))))))
        OutlineSide11Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(4))))))
        OutlineSide12Setter.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(Holder334.GetValue(Me)), DataTables.GetInt(1))))))


        ' When the stored angle equals entry 13, it is replaced by entry 16 on Me itself. The
        ' change persists after this method and has to happen before the angle dimension and its
        ' label read the value.
        If AngleValueReader.GetValue(Me) = DataTables.GetDouble(13) Then
            AngleValueSetter.SetValue(Me, DataTables.GetDouble(16))
        End If
        '_________________________________________________________

        V = New Vector3d(SingletonHolder520.Apply(RotationReader.GetValue(Me)), DataTables.GetDouble(13), SingletonHolder14.Apply(RotationReader.GetValue(Me)))
        Dim Vx As New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13))
        VectorMath.Rotate(Vx, RotationReader.GetValue(Me), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(27), DataTables.GetDouble(13)))
        ' Vx takes V's first and third components swapped, with one negated. With V = (a, c, b)
        ' and Vx = (b, c, -a), their dot product is c squared for any rotation, where c is entry
        ' 13's value.
        Vx = New Vector3d(SingletonHolder14.Apply(RotationReader.GetValue(Me)), DataTables.GetDouble(13), -SingletonHolder520.Apply(RotationReader.GetValue(Me)))
        ' DimensionFactory receives the Holder102 point, V and Vx, two lengths scaled by
        ' ScaleCalculator2 (entries 16 and 3), and the possibly replaced angle from
        ' AngleValueReader.
        AngleDimensionSetter.SetValue(Me, DimensionFactory.Create(Holder102.GetValue(Me), V, Vx, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), AngleValueReader.GetValue(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(3)))

        ' Because of the earlier substitution, this branch also covers an angle that originally
        ' equalled entry 13. Such angles get a label built from integer entry 0 instead of a
        ' converted value.
        If AngleValueReader.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AngleDimensionReader.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78161)))
        Else
            ' Other angles are multiplied by entry 32, divided by entry 31, then rounded like the
            ' other labels. StringTable entry 78161 is appended in both branches.
            DrawingAttributeSetter.SetText(AngleDimensionReader.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AngleValueReader.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78161)))
        End If
        '_________________________________________________________________

        p0 = AnchorPointReader.GetPoint(Holder106.GetValue(Me))
        ' p1 comes from p0 and a vector whose first component is entry 14, unscaled. p2 uses entry
        ' 172 times the ScaleCalculator2 value. Both vectors take entry 13 for their other two
        ' components.
        p1 = MidpointCalculator.Compute(p0, New Vector3d(DataTables.GetDouble(14), DataTables.GetDouble(13), DataTables.GetDouble(13)))
        p2 = MidpointCalculator.Compute(p0, New Vector3d(DataTables.GetDouble(172) * ScaleCalculator2.GetScale(Me), DataTables.GetDouble(13), DataTables.GetDouble(13)))

        ' This annotation is the only object created through doc: AnnotationDocumentFactory builds
        ' from it and AnnotationDocumentWrapper wraps the result. Integer entry 5 is cast to
        ' AnnotationType, and the annotation uses plane P from the start with points p1, p0, p2 in
        ' that order.
        AngularAnnotationSetter.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), P, p1, p0, p2))
        ' Its text places StringTable entry 78164 before the rounded length of the Holder338
        ' curve, as measured by CurveLengthCalculator.
        DrawingAttributeSetter.SetText(AngularAnnotationReader.GetValue(Me), TextFormatter3.Concat(StringTable.GetString(78164), NumberFormatter.Format(SingletonHolder464.Round(CurveLengthCalculator.GetLength(Holder338.GetValue(Me)), DataTables.GetInt(2)))))

    End Function
End Class
