' Builds linear dimensions and annotations for an Insert and stores each one in a slot on the
' instance through setter helpers. It then writes a rounded, formatted measurement into the
' matching text through DrawingAttributeSetter. Each method starts from a frame (world XY, or a
' plane from CurveOptionFactory) and takes the dimension direction from that frame's X axis.
' Measuring points come from curve intersections, curve start points and points stored on the
' instance. Shared settings come from SingletonHolder455.GetInstance(): the scale, the
' custom-plane test and the flag that gates the fifth dimension.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Insert

    ''' <summary>
    ''' Places up to six dimensions. Each starts at the first intersection of SweepSource's curve
    ''' with one of the curve sources and ends at a point that keeps that intersection's X and Z.
    ''' </summary>
    Friend Function CreateLinearDimension(ByVal doc As RhinoDoc) As Boolean

        Dim result As Boolean
        Dim workPlane As Plane
        Dim xAxis As Vector3d
        Dim normal As Vector3d
        Dim startPoint As Point3d
        Dim endPoint As Point3d
        Dim showFifth As Boolean

        ' The frame is rebuilt on each call. Its X axis sets the dimension direction, and its
        ' normal is the last argument of every CreateDimension call below.
        workPlane = New Plane(PlaneFactory2.CreateWorldXY())

        xAxis = FrameVectorCalc.GetXAxis(workPlane)

        normal = NormalCalc.GetNormal(workPlane)

        ' Intersect gets SweepSource's curve, the target curve and two tolerances. GetEvent with
        ' index GetInt(0) takes the first event, and GetPointA takes its point. Each curve source
        ' must cross the sweep curve for that event to exist.
        startPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(SweepSource.GetCurve(Me), CurveSource1.GetCurve(Me), NumericConstants.GetDouble(21), NumericConstants.GetDouble(14)), NumericConstants.GetInt(0)))
        ' The end point keeps X and Z and replaces Y with NumericConstants.GetDouble(13), so the
        ' dimension spans only the Y difference. For example, an intersection at (4, 7, 2) gives
        ' (4, c, 2), where c is that constant.
        endPoint = New Point3d(PointXReader2.GetX(startPoint), NumericConstants.GetDouble(13), CoordinateZ.GetZ(startPoint))
        ' The dimension is stored before its text is set, because the next line reaches the text
        ' target through Dimension1Getter.
        Dimension1Setter.SetValue(Me, ArrowGeometryFactory.CreateDimension(startPoint, endPoint, xAxis, NumericConstants.GetDouble(13), normal))
        ' The text comes from Dimension1Value, not from the two points. It is rounded with
        ' GetInt(2) as the digits argument and then formatted.
        DrawingAttributeSetter.SetText(Dimension1Getter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(Dimension1Value.GetValue(Me), NumericConstants.GetInt(2))))

        ' Dimensions two to six repeat this pattern with another target curve. Keep each setter,
        ' getter and value source matched to its own number when editing one block.
        startPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(SweepSource.GetCurve(Me), DocumentSource.GetCurve(Me), NumericConstants.GetDouble(21), NumericConstants.GetDouble(14)), NumericConstants.GetInt(0)))
        endPoint = New Point3d(PointXReader2.GetX(startPoint), NumericConstants.GetDouble(13), CoordinateZ.GetZ(startPoint))
        Dimension2Setter.SetValue(Me, ArrowGeometryFactory.CreateDimension(startPoint, endPoint, xAxis, NumericConstants.GetDouble(13), normal))
        DrawingAttributeSetter.SetText(Dimension2Getter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(Dimension2Value.GetValue(Me), NumericConstants.GetInt(2))))

        startPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(SweepSource.GetCurve(Me), CurveSource3.GetCurve(Me), NumericConstants.GetDouble(21), NumericConstants.GetDouble(14)), NumericConstants.GetInt(0)))
        endPoint = New Point3d(PointXReader2.GetX(startPoint), NumericConstants.GetDouble(13), CoordinateZ.GetZ(startPoint))
        Dimension3Setter.SetValue(Me, ArrowGeometryFactory.CreateDimension(startPoint, endPoint, xAxis, NumericConstants.GetDouble(13), normal))
        DrawingAttributeSetter.SetText(Dimension3Getter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(Dimension3Value.GetValue(Me), NumericConstants.GetInt(2))))

        startPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(SweepSource.GetCurve(Me), CurveSource4.GetCurve(Me), NumericConstants.GetDouble(21), NumericConstants.GetDouble(14)), NumericConstants.GetInt(0)))
        endPoint = New Point3d(PointXReader2.GetX(startPoint), NumericConstants.GetDouble(13), CoordinateZ.GetZ(startPoint))
        Dimension4Setter.SetValue(Me, ArrowGeometryFactory.CreateDimension(startPoint, endPoint, xAxis, NumericConstants.GetDouble(13), normal))
        DrawingAttributeSetter.SetText(Dimension4Getter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(Dimension4Value.GetValue(Me), NumericConstants.GetInt(2))))

        ' The shared flag is turned into 1 or 0 and compared with NumericConstants.GetInt(0). When
        ' they differ, the fifth slot is not written.
        showFifth = If(FlagReader.IsEnabled(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())), 1, 0) = NumericConstants.GetInt(0)

        If showFifth Then

            startPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(SweepSource.GetCurve(Me), CurveSource5.GetCurve(Me), NumericConstants.GetDouble(21), NumericConstants.GetDouble(14)), NumericConstants.GetInt(0)))
            endPoint = New Point3d(PointXReader2.GetX(startPoint), NumericConstants.GetDouble(13), CoordinateZ.GetZ(startPoint))
            Dimension5Setter.SetValue(Me, ArrowGeometryFactory.CreateDimension(startPoint, endPoint, xAxis, NumericConstants.GetDouble(13), normal))
            DrawingAttributeSetter.SetText(Dimension5Getter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(Dimension5Value.GetValue(Me), NumericConstants.GetInt(2))))

        End If

        ' The sixth dimension is built whether or not the fifth one was.
        startPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(SweepSource.GetCurve(Me), CurveSource6.GetCurve(Me), NumericConstants.GetDouble(21), NumericConstants.GetDouble(14)), NumericConstants.GetInt(0)))
        endPoint = New Point3d(PointXReader2.GetX(startPoint), NumericConstants.GetDouble(13), CoordinateZ.GetZ(startPoint))
        Dimension6Setter.SetValue(Me, ArrowGeometryFactory.CreateDimension(startPoint, endPoint, xAxis, NumericConstants.GetDouble(13), normal))
        DrawingAttributeSetter.SetText(Dimension6Getter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(Dimension6Value.GetValue(Me), NumericConstants.GetInt(2))))

        Return result

    End Function

    ''' <summary>
    ''' Builds a dimension from a stored point to the start of GuideCurveSource1, length annotations
    ''' on both guide curves, and an offset dimension from each guide curve's start.
    ''' </summary>
    Friend Function CreateAnnotationObjects(ByVal doc As RhinoDoc) As Boolean

        Dim result As Boolean
        Dim workPlane As Plane
        Dim xAxis As Vector3d
        Dim yAxis As Vector3d
        Dim normal As Vector3d
        Dim useCustomPlane As Boolean
        Dim anchorPoint As Point3d
        Dim targetPoint As Point3d
        Dim midPoint As Point3d
        Dim labelPoint As Point3d
        Dim offsetIsZero As Boolean
        Dim offsetIsDefault As Boolean
        Dim secondOffsetIsDefault As Boolean

        workPlane = New Plane(PlaneFactory2.CreateWorldXY())

        xAxis = FrameVectorCalc.GetXAxis(workPlane)

        ' When the shared curve passes CurveAnalyzer.IsValid, a new plane replaces world XY. It
        ' sits at OriginProvider's origin, with DefaultPlaneFactory's direction as its first
        ' direction vector and the constant vector as its second. xAxis is then re-read from it.
        useCustomPlane = CurveAnalyzer.IsValid(SingletonHolder456.GetValue(SingletonHolder455.GetInstance()))

        If useCustomPlane Then

            yAxis = DefaultPlaneFactory.GetDirection()
            normal = New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(27), NumericConstants.GetDouble(13))
            workPlane = New Plane(OriginProvider.GetOrigin(), yAxis, normal)
            xAxis = FrameVectorCalc.GetXAxis(workPlane)

        End If

        ' Nothing in this block runs when the name from DocumentHandleProvider equals
        ' StringTable.GetString(94565). In that case no slot is written.
        If DocumentHandleProvider.GetName(Me) <> StringTable.GetString(94565) Then

            anchorPoint = AnchorPointReader.GetPoint(SingletonSlot003.GetValue(Me))
            targetPoint = PointReader.GetStartPoint(GuideCurveSource1.GetCurve(Me))
            ' The offset is ScaleCalculator's scale of the shared setting times GetDouble(10), so
            ' it follows that scale. The direction vector is targetPoint minus anchorPoint.
            SingletonSlot004.SetValue(Me, ArrowGeometryFactory.CreateDimension(anchorPoint, targetPoint, xAxis, ScaleCalculator.GetScale(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * NumericConstants.GetDouble(10), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(targetPoint), VectorFromPointFactory.FromPoint(anchorPoint))))
            DrawingAttributeSetter.SetText(SingletonSlot005.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(LabelValueSource.GetValue(Me), NumericConstants.GetInt(2))))

            ' This point lies along GuideCurveSource1 at the curve's length divided by
            ' GetDouble(1). It serves as both annotation points, and labelPoint is derived from
            ' it.
            midPoint = CurveParameterPoint.PointAtLength(GuideCurveSource1.GetCurve(Me), CurveLengthCalculator.GetLength(GuideCurveSource1.GetCurve(Me)) / NumericConstants.GetDouble(1))
            labelPoint = MidpointCalculator.Add(midPoint, CurveFactory2.Subtract(midPoint, midPoint))
            ' Create receives the document's current dimension style, an AnnotationType cast from
            ' GetInt(5), the plane chosen above and the three points. The curve length then
            ' becomes the text on SingletonSlot007's object.
            SingletonSlot006.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetCurrentStyle(AnnotationDocumentFactory.GetDimStyles(doc)), CType(NumericConstants.GetInt(5), AnnotationType), workPlane, midPoint, midPoint, labelPoint))
            DrawingAttributeSetter.SetText(SingletonSlot007.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(CurveLengthCalculator.GetLength(GuideCurveSource1.GetCurve(Me)), NumericConstants.GetInt(2))))

            ' The same placement and length label are repeated for GuideCurveSource2, using
            ' SingletonSlot008 and SingletonSlot009.
            midPoint = CurveParameterPoint.PointAtLength(GuideCurveSource2.GetCurve(Me), CurveLengthCalculator.GetLength(GuideCurveSource2.GetCurve(Me)) / NumericConstants.GetDouble(1))
            labelPoint = MidpointCalculator.Add(midPoint, CurveFactory2.Subtract(midPoint, midPoint))
            SingletonSlot008.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.GetCurrentStyle(AnnotationDocumentFactory.GetDimStyles(doc)), CType(NumericConstants.GetInt(5), AnnotationType), workPlane, midPoint, midPoint, labelPoint))
            DrawingAttributeSetter.SetText(SingletonSlot009.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(CurveLengthCalculator.GetLength(GuideCurveSource2.GetCurve(Me)), NumericConstants.GetInt(2))))

            ' When OffsetSource1 equals GetDouble(13), SingletonSlot010 receives GetDouble(16)
            ' before the offset dimension is built.
            offsetIsZero = OffsetSource1.GetValue(Me) = NumericConstants.GetDouble(13)

            If offsetIsZero Then SingletonSlot010.SetValue(Me, NumericConstants.GetDouble(16))

            anchorPoint = PointReader.GetStartPoint(GuideCurveSource1.GetCurve(Me))
            ' The target is the guide start shifted by minus the offset along X, with Y and Z
            ' kept. For example, a start at (10, 3, 0) with offset 2.5 gives (7.5, 3, 0).
            targetPoint = New Point3d(PointXReader2.GetX(anchorPoint) - OffsetSource1.GetValue(Me), PointYReader2.GetY(anchorPoint), CoordinateZ.GetZ(anchorPoint))
            ' This dimension uses GetDouble(33) instead of GetDouble(10) as the scale factor. Its
            ' direction vector is target minus anchor.
            SingletonSlot011.SetValue(Me, ArrowGeometryFactory.CreateDimension(anchorPoint, targetPoint, xAxis, ScaleCalculator.GetScale(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * NumericConstants.GetDouble(33), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(targetPoint), VectorFromPointFactory.FromPoint(anchorPoint))))
            DrawingAttributeSetter.SetText(SingletonSlot012.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(OffsetSource1.GetValue(Me), NumericConstants.GetInt(2))))

            offsetIsDefault = OffsetSource1.GetValue(Me) = NumericConstants.GetDouble(16)

            ' When the offset equals GetDouble(16), the rounded text is replaced by IntFormatter's
            ' form of GetInt(0). This line must follow the SetText above, or that call would
            ' overwrite it.
            If offsetIsDefault Then DrawingAttributeSetter.SetText(SingletonSlot012.GetValue(Me), IntFormatter.Format(NumericConstants.GetInt(0)))

            ' The second offset mirrors the first, using OffsetSource2 and SingletonSlot013 to
            ' SingletonSlot015.
            If OffsetSource2.GetValue(Me) = NumericConstants.GetDouble(13) Then SingletonSlot013.SetValue(Me, NumericConstants.GetDouble(16))

            anchorPoint = PointReader.GetStartPoint(GuideCurveSource2.GetCurve(Me))
            targetPoint = New Point3d(PointXReader2.GetX(anchorPoint) - OffsetSource2.GetValue(Me), PointYReader2.GetY(anchorPoint), CoordinateZ.GetZ(anchorPoint))
            ' Here the direction vector is anchor minus target, the reverse of the first offset
            ' dimension.
            SingletonSlot014.SetValue(Me, ArrowGeometryFactory.CreateDimension(anchorPoint, targetPoint, xAxis, ScaleCalculator.GetScale(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * NumericConstants.GetDouble(33), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(anchorPoint), VectorFromPointFactory.FromPoint(targetPoint))))
            DrawingAttributeSetter.SetText(SingletonSlot015.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(OffsetSource2.GetValue(Me), NumericConstants.GetInt(2))))

            secondOffsetIsDefault = OffsetSource2.GetValue(Me) = NumericConstants.GetDouble(16)

            ' As with the first offset, this overwrite depends on running after the rounded text
            ' is set.
            If secondOffsetIsDefault Then DrawingAttributeSetter.SetText(SingletonSlot015.GetValue(Me), IntFormatter.Format(NumericConstants.GetInt(0)))

        End If

        Return result

    End Function

    ''' <summary>
    ''' Builds one dimension between the points read from the InstanceIdProvider and
    ''' AnnotationIdProvider values. A second dimension spans where a guide line crosses those same
    ''' values and is oriented by the brep's first face normal.
    ''' </summary>
    Friend Function CreateCurveObjects(ByVal doc As RhinoDoc) As Boolean

        Dim result As Boolean
        Dim workPlane As Plane
        Dim xAxis As Vector3d
        Dim guideCurve As NurbsCurve
        Dim firstPoint As Point3d
        Dim secondPoint As Point3d
        Dim u As Double
        Dim v As Double
        Dim surfaceNormal As Vector3d
        Dim basePoint As Point3d
        Dim guideLine As Line
        Dim facesUp As Boolean

        ' The frame comes from CurveOptionFactory.CreatePlane instead of world XY.
        workPlane = New Plane(CurveOptionFactory.CreatePlane())

        xAxis = FrameVectorCalc.GetXAxis(workPlane)

        ' The dimension runs from firstPoint to secondPoint, and its direction vector is
        ' secondPoint minus firstPoint.
        secondPoint = AnchorPointReader.GetPoint(InstanceIdProvider.GetValue(Me))
        firstPoint = AnchorPointReader.GetPoint(AnnotationIdProvider.GetValue(Me))
        SingletonSlot016.SetValue(Me, ArrowGeometryFactory.CreateDimension(firstPoint, secondPoint, xAxis, ScaleCalculator.GetScale(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * NumericConstants.GetDouble(10), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(secondPoint), VectorFromPointFactory.FromPoint(firstPoint))))
        DrawingAttributeSetter.SetText(SingletonSlot017.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureSource1.GetValue(Me), NumericConstants.GetInt(2))))

        ' The guide line keeps only the X of CurveSource5's start point. Y is GetDouble(13) at
        ' both ends and only Z differs, so the line runs parallel to the Z axis at that X.
        basePoint = PointReader.GetStartPoint(CurveSource5.GetCurve(Me))
        guideLine = New Line(PointXReader2.GetX(basePoint), NumericConstants.GetDouble(13), NumericConstants.GetDouble(43), PointXReader2.GetX(basePoint), NumericConstants.GetDouble(13), NumericConstants.GetDouble(12))

        ' The line is converted to a NURBS curve so it can go to CurveIntersector with the stored
        ' values.
        guideCurve = CurveConverter2.ToNurbsCurve(guideLine)

        ' Both intersections use GetDouble(16) as both tolerances and take the first event's
        ' point. The guide line must cross each stored value for that event to exist.
        firstPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(guideCurve, AnnotationIdProvider.GetValue(Me), NumericConstants.GetDouble(16), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        secondPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(guideCurve, InstanceIdProvider.GetValue(Me), NumericConstants.GetDouble(16), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))

        ' ClosestPoint fills u and v on face GetInt(0). The normal is then evaluated at that pair,
        ' so this call must come first.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepSource.GetBrep(Me)), NumericConstants.GetInt(0)), AnchorPointReader.GetPoint(InstanceIdProvider.GetValue(Me)), u, v)
        surfaceNormal = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepSource.GetBrep(Me)), NumericConstants.GetInt(0)), u, v)

        ' VectorNormalizer.Apply runs only when the angle between the normal and
        ' NullVectorSource's vector exceeds GetDouble(13).
        facesUp = VectorAngleCalculator.Compute(surfaceNormal, NullVectorSource.GetVector()) > NumericConstants.GetDouble(13)

        If facesUp Then
            VectorNormalizer.Apply(surfaceNormal)
        End If

        ' This dimension's last argument is the face normal rather than a point difference.
        SingletonSlot018.SetValue(Me, ArrowGeometryFactory.CreateDimension(firstPoint, secondPoint, xAxis, ScaleCalculator.GetScale(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * NumericConstants.GetDouble(10), surfaceNormal))
        DrawingAttributeSetter.SetText(SingletonSlot019.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureSource2.GetValue(Me), NumericConstants.GetInt(2))))

        ' The result depends only on GetInt(2) being non-zero, not on the objects built above.
        result = NumericConstants.GetInt(2) <> 0

        Return result

    End Function

    ''' <summary>
    ''' Reads neither doc nor check. It returns true exactly when NumericConstants.GetInt(2) is
    ''' non-zero.
    ''' </summary>
    Friend Function CheckObjectProperties(ByVal doc As RhinoDoc, ByVal check As Boolean) As Boolean

        Dim result As Boolean

        result = NumericConstants.GetInt(2) <> 0

        Return result

    End Function

End Class
