' Builds the arrows, dimensions and an annotation for three sets of measurements around a part
' made of several brep parts. Each result is stored in holder fields on the instance, and none is
' returned: each function has no Return, so callers get Nothing. Each function reads a plane from
' the instance and takes its axes. When a model is present it joins the brep parts, then lays out
' geometry and label text from stored curves, measure values and size settings. Each size value
' may be replaced through a setter before the dimension that reads it is built, so those writes
' must come before the reads.
Partial Public Class Last

    ''' <summary>
    ''' Works from the plane in Holder159 and the curves in Holder161, Holder165 and Holder167, and
    ''' writes its results to SelfHolder259 through SelfHolder271 plus the size setters.
    ''' </summary>
    Friend Function CreateTopDimensions(ByVal myDoc As Rhino.RhinoDoc) As Object
        ' viewPlane is the source of every axis below and is also the plane passed to the
        ' annotation at the end.
        Dim planeValue As Rhino.Geometry.Plane = Holder159.GetValue(Me)

        Dim viewPlane As Rhino.Geometry.Plane = planeValue
        Dim xValue As Rhino.Geometry.Vector3d = FrameVectorCalc.GetXAxis(viewPlane)
        Dim yValue As Rhino.Geometry.Vector3d = PlaneAxisGetter.GetYAxis(viewPlane)
        Dim zValue As Rhino.Geometry.Vector3d = NormalCalc.GetZAxis(viewPlane)
        Dim xAxis As Rhino.Geometry.Vector3d = xValue
        Dim yAxis As Rhino.Geometry.Vector3d = yValue
        Dim zAxis As Rhino.Geometry.Vector3d = zValue
        ' Joining runs only when ModelHolder holds an object; otherwise SelfHolder259 is left with
        ' whatever it held before this call.
        Dim hasModel As Boolean = ModelHolder.GetValue(Me) IsNot Nothing
        If hasModel Then
            ' The array length and every index come from NumericConstants; any slot not written
            ' here stays Nothing when the array reaches the joiner.
            Dim parts(NumericConstants.GetInt(14) - 1) As Rhino.Geometry.Brep
            parts(NumericConstants.GetInt(0)) = Holder538.GetValue(Me)
            parts(NumericConstants.GetInt(2)) = Holder518.GetValue(Me)
            parts(NumericConstants.GetInt(4)) = Holder513.GetValue(Me)
            parts(NumericConstants.GetInt(1)) = Holder553.GetValue(Me)
            parts(NumericConstants.GetInt(5)) = Holder526.GetValue(Me)
            parts(NumericConstants.GetInt(6)) = Holder567.GetValue(Me)
            parts(NumericConstants.GetInt(7)) = Holder561.GetValue(Me)
            ' The joiner receives the plane from Holder178 rather than viewPlane, so all three
            ' functions join against the same plane.
            SelfHolder259.SetValue(Me, BrepJoiner2.Join(parts, Holder178.GetValue(Me)))
        End If

        ' The first arrow runs from the start point to the anchor point of the Holder161 curve. It
        ' is oriented by xAxis and sized by the instance scale times a constant, so arrow size
        ' follows the drawing scale.
        SelfHolder260.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder161.GetValue(Me)), AnchorPointReader.Read(Holder161.GetValue(Me)), xAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(263), CurveFactory2.Create(PointReader.Read(Holder161.GetValue(Me)), AnchorPointReader.Read(Holder161.GetValue(Me)))))
        ' The label is MeasureValueB, rounded to a constant number of digits and then formatted.
        DrawingAttributeSetter.SetText(SelfHolder261.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureValueB.GetValue(Me), NumericConstants.GetInt(2))))
        ' midPoint lies along the Holder161 curve at its length divided by a constant. For a curve
        ' of length L, the arc-length position is L over that constant.
        Dim midPoint As Rhino.Geometry.Point3d = CurveParameterPoint.PointAtLength(Holder161.GetValue(Me), CurveLengthCalculator.GetLength(Holder161.GetValue(Me)) / NumericConstants.GetDouble(1))
        Dim edgeLine As Rhino.Geometry.Line = New Rhino.Geometry.Line(PointReader.Read(Holder161.GetValue(Me)), AnchorPointReader.Read(Holder161.GetValue(Me)))
        Dim edgeCurve As Rhino.Geometry.NurbsCurve = CurveConverter2.ToNurbsCurve(edgeLine)
        ' Subtracting the start from the anchor gives a vector that points from the curve's start
        ' toward its anchor.
        Dim direction As Rhino.Geometry.Vector3d = VectorBuilder.Subtract(VectorFromPointFactory.Create(AnchorPointReader.Read(Holder161.GetValue(Me))), VectorFromPointFactory.Create(PointReader.Read(Holder161.GetValue(Me))))
        ' The zero-vector check and the rotation about xAxis by a constant angle are both given
        ' direction before it is scaled.
        VectorZeroTest.Check(direction)
        VectorMath.Rotate(direction, NumericConstants.GetDouble(129), xAxis)
        ' offset is direction scaled by MeasureValueA, so a larger MeasureValueA places the label
        ' point further from midPoint.
        Dim offset As Rhino.Geometry.Vector3d = VectorScaler.Multiply(direction, MeasureValueA.GetValue(Me))
        Dim labelPoint As Rhino.Geometry.Point3d = MidpointCalculator.Compute(midPoint, offset)
        ' The second arrow points from labelPoint back to midPoint, while its curve is built from
        ' midPoint to labelPoint. Its size uses a different constant from the first arrow.
        SelfHolder262.SetValue(Me, ArrowGeometryFactory.Create(labelPoint, midPoint, xAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(227), CurveFactory2.Create(midPoint, labelPoint)))
        DrawingAttributeSetter.SetText(SelfHolder263.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureValueA.GetValue(Me), NumericConstants.GetInt(2))))
        ' When DimensionSizeA equals one constant, it is replaced through DimensionSizeSetterA by
        ' another constant. The dimension below reads DimensionSizeA again, so it sees the
        ' replaced value.
        Dim isDefaultSize As Boolean = DimensionSizeA.GetValue(Me) = NumericConstants.GetDouble(13)
        If isDefaultSize Then
            DimensionSizeSetterA.SetValue(Me, NumericConstants.GetDouble(16))
        End If

        ' The dimension is placed at the anchor of the Holder165 curve in the xAxis/yAxis frame.
        ' Its last argument is a constant times the scale, whereas the next two dimensions pass
        ' MeasureValueB there.
        SelfHolder264.SetValue(Me, DimensionFactory.Create(AnchorPointReader.Read(Holder165.GetValue(Me)), xAxis, yAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), DimensionSizeA.GetValue(Me), NumericConstants.GetDouble(33) * ScaleCalculator2.GetScale(Me)))
        ' If the size equals the replacement constant, the label is a formatted integer constant.
        ' Otherwise it is the size times one constant divided by another, rounded. For example,
        ' size s gives round(s × c32 / c31). Both branches append string-table entry 78025.
        Dim isZeroSize As Boolean = DimensionSizeA.GetValue(Me) = NumericConstants.GetDouble(16)
        If isZeroSize Then
            DrawingAttributeSetter.SetText(SelfHolder265.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78025)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder265.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(DimensionSizeA.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78025)))
        End If

        If TextTagScaleB.GetValue(Me) = NumericConstants.GetDouble(13) Then
            DimensionSizeSetterC.SetValue(Me, NumericConstants.GetDouble(16))
        End If
        ' This dimension sits at the start point of the Holder161 curve and uses TextTagScaleB as
        ' its size and MeasureValueB as its last argument.
        SelfHolder266.SetValue(Me, DimensionFactory.Create(PointReader.Read(Holder161.GetValue(Me)), xAxis, yAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), TextTagScaleB.GetValue(Me), MeasureValueB.GetValue(Me)))
        ' Same labelling rule as above, applied to TextTagScaleB.
        Dim isZeroTag As Boolean = TextTagScaleB.GetValue(Me) = NumericConstants.GetDouble(16)
        If isZeroTag Then
            DrawingAttributeSetter.SetText(SelfHolder267.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78025)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder267.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleB.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78025)))
        End If

        If DimensionSizeC.GetValue(Me) = NumericConstants.GetDouble(13) Then
            DimensionSizeSetterF.SetValue(Me, NumericConstants.GetDouble(16))
        End If
        ' The third dimension is anchored at the anchor point of the Holder167 curve with
        ' DimensionSizeC, after DimensionSizeC has gone through the same replacement check.
        SelfHolder268.SetValue(Me, DimensionFactory.Create(AnchorPointReader.Read(Holder167.GetValue(Me)), xAxis, yAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), DimensionSizeC.GetValue(Me), MeasureValueB.GetValue(Me)))
        Dim isZeroEnd As Boolean = DimensionSizeC.GetValue(Me) = NumericConstants.GetDouble(16)
        If isZeroEnd Then
            DrawingAttributeSetter.SetText(SelfHolder269.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78025)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder269.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(DimensionSizeC.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78025)))
        End If

        Dim arc As Rhino.Geometry.Arc
        ' arc is passed uninitialized with the Holder165 curve, and its start and end points are
        ' the only parts of it read afterwards.
        ArcReader.ReadArc(Holder165.GetValue(Me), arc)
        ' The label point combines the arc start with the chord from the arc start to the arc end.
        Dim arcLabelPoint As Rhino.Geometry.Point3d = MidpointCalculator.Compute(ArcStartPointReader.Read(arc), CurveFactory2.Create(ArcStartPointReader.Read(arc), ArcEndPointReader.Read(arc)))
        ' The annotation is created against a document wrapper built from myDoc. Its type is a
        ' constant cast to AnnotationType, and it takes viewPlane, the arc end, the arc start and
        ' the label point, in that order.
        SelfHolder270.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(myDoc)), CType(NumericConstants.GetInt(5), Rhino.Geometry.AnnotationType), viewPlane, ArcEndPointReader.Read(arc), ArcStartPointReader.Read(arc), arcLabelPoint))
        ' The annotation text is MeasureValueC, rounded like the other labels.
        DrawingAttributeSetter.SetText(SelfHolder271.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureValueC.GetValue(Me), NumericConstants.GetInt(2))))
    End Function

    ''' <summary>
    ''' Mirrors the first function using the plane from Holder178 and the curves in Holder171,
    ''' Holder175 and Holder177. It uses measures E, F and D and sizes B, TextTagScaleC and D, and
    ''' its outputs go to SelfHolder272 through SelfHolder284.
    ''' </summary>
    Friend Function CreateBottomDimensions(ByVal myDoc As Rhino.RhinoDoc) As Object
        Dim planeValue As Rhino.Geometry.Plane = Holder178.GetValue(Me)

        Dim viewPlane As Rhino.Geometry.Plane = planeValue
        Dim xValue As Rhino.Geometry.Vector3d = FrameVectorCalc.GetXAxis(viewPlane)
        Dim yValue As Rhino.Geometry.Vector3d = PlaneAxisGetter.GetYAxis(viewPlane)
        Dim zValue As Rhino.Geometry.Vector3d = NormalCalc.GetZAxis(viewPlane)
        Dim xAxis As Rhino.Geometry.Vector3d = xValue
        Dim yAxis As Rhino.Geometry.Vector3d = yValue
        Dim zAxis As Rhino.Geometry.Vector3d = zValue
        Dim hasModel As Boolean = ModelHolder.GetValue(Me) IsNot Nothing
        If hasModel Then
            Dim parts(NumericConstants.GetInt(14) - 1) As Rhino.Geometry.Brep
            parts(NumericConstants.GetInt(0)) = Holder538.GetValue(Me)
            parts(NumericConstants.GetInt(2)) = Holder518.GetValue(Me)
            parts(NumericConstants.GetInt(4)) = Holder513.GetValue(Me)
            parts(NumericConstants.GetInt(1)) = Holder553.GetValue(Me)
            parts(NumericConstants.GetInt(5)) = Holder526.GetValue(Me)
            parts(NumericConstants.GetInt(6)) = Holder567.GetValue(Me)
            parts(NumericConstants.GetInt(7)) = Holder561.GetValue(Me)
            ' Here the join plane and viewPlane both come from Holder178.
            SelfHolder272.SetValue(Me, BrepJoiner2.Join(parts, Holder178.GetValue(Me)))
        End If

        ' Arrow along the Holder171 curve; its text is MeasureValueE.
        SelfHolder273.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder171.GetValue(Me)), AnchorPointReader.Read(Holder171.GetValue(Me)), xAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(263), CurveFactory2.Create(PointReader.Read(Holder171.GetValue(Me)), AnchorPointReader.Read(Holder171.GetValue(Me)))))
        DrawingAttributeSetter.SetText(SelfHolder274.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureValueE.GetValue(Me), NumericConstants.GetInt(2))))
        ' The label point is again built from a fraction of the curve length, shifted by direction
        ' scaled by MeasureValueF.
        Dim midPoint As Rhino.Geometry.Point3d = CurveParameterPoint.PointAtLength(Holder171.GetValue(Me), CurveLengthCalculator.GetLength(Holder171.GetValue(Me)) / NumericConstants.GetDouble(1))
        Dim edgeLine As Rhino.Geometry.Line = New Rhino.Geometry.Line(PointReader.Read(Holder171.GetValue(Me)), AnchorPointReader.Read(Holder171.GetValue(Me)))
        Dim edgeCurve As Rhino.Geometry.NurbsCurve = CurveConverter2.ToNurbsCurve(edgeLine)
        Dim direction As Rhino.Geometry.Vector3d = VectorBuilder.Subtract(VectorFromPointFactory.Create(AnchorPointReader.Read(Holder171.GetValue(Me))), VectorFromPointFactory.Create(PointReader.Read(Holder171.GetValue(Me))))
        VectorZeroTest.Check(direction)
        VectorMath.Rotate(direction, NumericConstants.GetDouble(129), xAxis)
        Dim offset As Rhino.Geometry.Vector3d = VectorScaler.Multiply(direction, MeasureValueF.GetValue(Me))
        Dim labelPoint As Rhino.Geometry.Point3d = MidpointCalculator.Compute(midPoint, offset)
        SelfHolder275.SetValue(Me, ArrowGeometryFactory.Create(labelPoint, midPoint, xAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(227), CurveFactory2.Create(midPoint, labelPoint)))
        DrawingAttributeSetter.SetText(SelfHolder276.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureValueF.GetValue(Me), NumericConstants.GetInt(2))))
        ' DimensionSizeB is replaced through DimensionSizeSetterB when it matches the constant,
        ' before the dimension at the Holder175 anchor reads it.
        Dim isDefaultSize As Boolean = DimensionSizeB.GetValue(Me) = NumericConstants.GetDouble(13)
        If isDefaultSize Then
            DimensionSizeSetterB.SetValue(Me, NumericConstants.GetDouble(16))
        End If

        SelfHolder277.SetValue(Me, DimensionFactory.Create(AnchorPointReader.Read(Holder175.GetValue(Me)), xAxis, yAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), DimensionSizeB.GetValue(Me), NumericConstants.GetDouble(33) * ScaleCalculator2.GetScale(Me)))
        ' Label rule as in the first function, but with string-table suffix 78028.
        Dim isZeroSize As Boolean = DimensionSizeB.GetValue(Me) = NumericConstants.GetDouble(16)
        If isZeroSize Then
            DrawingAttributeSetter.SetText(SelfHolder278.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78028)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder278.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(DimensionSizeB.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78028)))
        End If

        If TextTagScaleC.GetValue(Me) = NumericConstants.GetDouble(13) Then
            DimensionSizeSetterD.SetValue(Me, NumericConstants.GetDouble(16))
        End If
        ' The middle dimension sits at the Holder171 start point, sized by TextTagScaleC, with
        ' MeasureValueE as its last argument.
        SelfHolder279.SetValue(Me, DimensionFactory.Create(PointReader.Read(Holder171.GetValue(Me)), xAxis, yAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), TextTagScaleC.GetValue(Me), MeasureValueE.GetValue(Me)))
        Dim isZeroTag As Boolean = TextTagScaleC.GetValue(Me) = NumericConstants.GetDouble(16)
        If isZeroTag Then
            DrawingAttributeSetter.SetText(SelfHolder280.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78028)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder280.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleC.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78028)))
        End If

        If DimensionSizeD.GetValue(Me) = NumericConstants.GetDouble(13) Then
            DimensionSizeSetterG.SetValue(Me, NumericConstants.GetDouble(16))
        End If
        ' The last dimension uses the Holder177 anchor and DimensionSizeD, after its replacement
        ' check.
        SelfHolder281.SetValue(Me, DimensionFactory.Create(AnchorPointReader.Read(Holder177.GetValue(Me)), xAxis, yAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), DimensionSizeD.GetValue(Me), MeasureValueE.GetValue(Me)))
        Dim isZeroEnd As Boolean = DimensionSizeD.GetValue(Me) = NumericConstants.GetDouble(16)
        If isZeroEnd Then
            DrawingAttributeSetter.SetText(SelfHolder282.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78028)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder282.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(DimensionSizeD.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78028)))
        End If

        Dim arc As Rhino.Geometry.Arc
        ' The arc comes from the Holder175 curve; the annotation text that follows is
        ' MeasureValueD.
        ArcReader.ReadArc(Holder175.GetValue(Me), arc)
        Dim arcLabelPoint As Rhino.Geometry.Point3d = MidpointCalculator.Compute(ArcStartPointReader.Read(arc), CurveFactory2.Create(ArcStartPointReader.Read(arc), ArcEndPointReader.Read(arc)))
        SelfHolder283.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(myDoc)), CType(NumericConstants.GetInt(5), Rhino.Geometry.AnnotationType), viewPlane, ArcEndPointReader.Read(arc), ArcStartPointReader.Read(arc), arcLabelPoint))
        DrawingAttributeSetter.SetText(SelfHolder284.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureValueD.GetValue(Me), NumericConstants.GetInt(2))))
    End Function

    ''' <summary>
    ''' Works from the plane in Holder149 and the curve in Holder148, building a line tilted by an
    ''' angle setting, two arrows and a dimension into SelfHolder285 through SelfHolder291.
    ''' </summary>
    Friend Function CreateCornerDimensions(ByVal myDoc As Rhino.RhinoDoc) As Object
        Dim viewPlane As Rhino.Geometry.Plane = Holder149.GetValue(Me)
        Dim xAxis As Rhino.Geometry.Vector3d = FrameVectorCalc.GetXAxis(viewPlane)
        Dim yAxis As Rhino.Geometry.Vector3d = PlaneAxisGetter.GetYAxis(viewPlane)
        Dim zAxis As Rhino.Geometry.Vector3d = NormalCalc.GetZAxis(viewPlane)
        Dim hasModel As Boolean = ModelHolder.GetValue(Me) IsNot Nothing
        If hasModel Then
            Dim parts(NumericConstants.GetInt(14) - 1) As Rhino.Geometry.Brep
            parts(NumericConstants.GetInt(0)) = Holder538.GetValue(Me)
            parts(NumericConstants.GetInt(2)) = Holder518.GetValue(Me)
            parts(NumericConstants.GetInt(4)) = Holder513.GetValue(Me)
            parts(NumericConstants.GetInt(1)) = Holder553.GetValue(Me)
            parts(NumericConstants.GetInt(5)) = Holder526.GetValue(Me)
            parts(NumericConstants.GetInt(6)) = Holder567.GetValue(Me)
            parts(NumericConstants.GetInt(7)) = Holder561.GetValue(Me)
            SelfHolder285.SetValue(Me, BrepJoiner2.Join(parts, Holder178.GetValue(Me)))
        End If

        ' heelLine starts at the Holder148 start point and spans MeasureValueG times zAxis, so it
        ' runs along the plane normal before rotation.
        Dim heelLine As Rhino.Geometry.Line = New Rhino.Geometry.Line(PointReader.Read(Holder148.GetValue(Me)), VectorScaler3.Multiply(MeasureValueG.GetValue(Me), zAxis))
        Dim heelCurve As Rhino.Geometry.NurbsCurve = CurveConverter2.ToNurbsCurve(heelLine)
        ' The line is rotated about xAxis around its own start point by TextTagScaleD minus a
        ' constant. A TextTagScaleD equal to that constant leaves the line unrotated.
        CurveRotator.Rotate(heelCurve, TextTagScaleD.GetValue(Me) - NumericConstants.GetDouble(48), xAxis, PointReader.Read(Holder148.GetValue(Me)))
        ' The arrow size is negated here, and its curve runs from the line's end back to its
        ' start, while the arrow points are given start-to-end.
        SelfHolder286.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(heelCurve), AnchorPointReader.Read(heelCurve), xAxis, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(83), CurveFactory2.Create(AnchorPointReader.Read(heelCurve), PointReader.Read(heelCurve))))
        ' The label text is the line length MeasureValueG, rounded.
        DrawingAttributeSetter.SetText(SelfHolder287.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureValueG.GetValue(Me), NumericConstants.GetInt(2))))
        ' The second arrow joins the Holder148 anchor to the end of the rotated line; its text is
        ' ThirteenthTagSource.
        SelfHolder288.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder148.GetValue(Me)), AnchorPointReader.Read(heelCurve), xAxis, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(227), CurveFactory2.Create(AnchorPointReader.Read(Holder148.GetValue(Me)), AnchorPointReader.Read(heelCurve))))
        DrawingAttributeSetter.SetText(SelfHolder289.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(ThirteenthTagSource.GetValue(Me), NumericConstants.GetInt(2))))
        ' TextTagScaleD goes through the same replace-on-constant check, through
        ' DimensionSizeSetterE, before the dimension reads it.
        Dim isDefaultSize As Boolean = TextTagScaleD.GetValue(Me) = NumericConstants.GetDouble(13)
        If isDefaultSize Then
            DimensionSizeSetterE.SetValue(Me, NumericConstants.GetDouble(16))
        End If

        ' This dimension uses a unitized yAxis, a size of negated TextTagScaleD and MeasureValueG,
        ' and is anchored at the Holder148 start point.
        SelfHolder290.SetValue(Me, DimensionFactory.Create(PointReader.Read(Holder148.GetValue(Me)), xAxis, VectorUnitizer.Unitize(yAxis), ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(227), -TextTagScaleD.GetValue(Me), MeasureValueG.GetValue(Me)))
        ' Same labelling rule, with string-table suffix 78019.
        Dim isZeroSize As Boolean = TextTagScaleD.GetValue(Me) = NumericConstants.GetDouble(16)
        If isZeroSize Then
            DrawingAttributeSetter.SetText(SelfHolder291.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78019)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder291.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleD.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78019)))
        End If
    End Function

End Class
