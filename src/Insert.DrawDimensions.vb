' Builds the dimension annotations and guide lines for an insert section. DrawCurveDimensions
' works in the insert plane and DrawBrepDimensions works in the section plane. Both read the
' current object from SingletonHolder456.GetLast(SingletonHolder455.GetInstance()) and intersect
' its collected curve with their plane. They sort the first two hits by Y and push each one along
' the plane normal by the profile offset. Every annotation follows the same order: an
' AnnotationSetterNN call stores new geometry on Me, then AnnotationGetterNN reads it back and
' gets its text from the matching MeasureGetterNN, rounded. All results live in fields of Me, so
' whichever function runs last owns any slot they share.
Imports System.IO
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect
Imports Rhino.DocObjects
Imports Rhino.Commands
Imports Rhino.Input.Custom

Partial Public Class Insert

    Friend Function DrawCurveDimensions(doc As RhinoDoc) As Boolean
        Dim result As Boolean
        ' Copies the insert plane once. Every axis below and every intersection with sectionPlane
        ' uses this copy, so all annotations share one frame.
        Dim sectionPlane As New Plane(InsertPlaneSource.GetPlane(Me))
        ' The X axis is passed to every ArrowGeometryFactory and DimensionFactory call in this
        ' method. The Y axis is used only at the end, and the normal is used for the offset points
        ' and annotation 11.
        Dim xAxis As Vector3d = FrameVectorCalc.GetXAxis(sectionPlane)
        Dim yAxis As Vector3d = PlaneAxisGetter.GetYAxis(sectionPlane)
        Dim normal As Vector3d = NormalCalc.GetNormal(sectionPlane)
        ' Holds the current object for the scale reads (SingletonHolder468.GetScale(current)) and
        ' the curve lookups. Other lines fetch the object again through the same two singleton
        ' calls.
        Dim current As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
        ' Intersects the current object's collected curve with the insert plane, using the
        ' tolerance at double table index 16. The next block needs items at both int table indices
        ' 0 and 2, so the intersection must produce them.
        Dim hits As CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.GetCurve(current), sectionPlane, DataTables.GetDouble(16))
        Dim upperPoint, lowerPoint As Point3d
        Dim baseLine As NurbsCurve
        Dim dimStart, dimEnd, dimMid As Point3d
        Dim direction As Vector3d
        Dim offsetPoint As Point3d
        Dim tangent As Vector3d
        Dim sectionPoint As Point3d
        ' u and v start unset and are filled only by the ClosestPoint call that sets up annotation
        ' 10. That call must run before PointAt reads them.
        Dim u, v As Double
        Dim surfacePoint As Point3d
        Dim yUnit, tangentUnit As Vector3d

        ' Sorts the two hits by their Y value. For example, if the hit at index 0 has Y 5 and the
        ' hit at index 2 has Y 3, the first becomes upperPoint. If both Ys are equal, the
        ' comparison fails and the index 2 hit becomes upperPoint.
        If PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(0)))) > PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(2)))) Then
            upperPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(0)))
            lowerPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(2)))
        Else
            upperPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(2)))
            lowerPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(0)))
        End If
        ' Both points go through PointProjector.Move with the same vector, ProfileSource's offset
        ' scaled by the section normal. The upper and lower labels were chosen before this step
        ' and are not checked again.
        upperPoint = PointProjector.Move(VectorScaler3.Scale(ProfileSource.GetOffset(Me), NormalCalc.GetNormal(sectionPlane)), upperPoint)
        lowerPoint = PointProjector.Move(VectorScaler3.Scale(ProfileSource.GetOffset(Me), NormalCalc.GetNormal(sectionPlane)), lowerPoint)
        ' Turns the segment between the adjusted upper and lower points into a NURBS curve. In
        ' DrawBrepDimensions the same baseLine construction feeds a closest-point search.
        baseLine = CurveConverter2.ToNurbs(New Line(upperPoint, lowerPoint))

        ' Annotation 01 runs from a point on the current object's curve (from CurveSourceFinder)
        ' to Me's reference point. Its offset is the object scale times double table entry 33, and
        ' it takes the default plane as its last argument.
        AnnotationSetter01.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), ReferencePointSource.GetPoint(Me), xAxis, SingletonHolder468.GetScale(current) * DataTables.GetDouble(33), DefaultPlaneFactory.GetDefault()))
        ' Text is set only after Assign, because SetText works on whatever AnnotationGetter01
        ' returns from Me. The measure is rounded to the digit count at int table index 2, with no
        ' unit conversion and no prefix.
        DrawingAttributeSetter.SetText(AnnotationGetter01.Fetch(Me), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter01.Fetch(Me), DataTables.GetInt(2))))

        ' Starts the first of six stacked rows. X comes from Me's reference point, Y is the value
        ' at double table index 13, and Z is the object scale times table entry 92, negated. Each
        ' later row subtracts one more table value from that Z.
        dimStart = New Point3d(PointXReader2.GetX(ReferencePointSource.GetPoint(Me)), DataTables.GetDouble(13), -SingletonHolder468.GetScale(current) * DataTables.GetDouble(92))
        ' The row's end point is the start point shifted in X by double table entry 21, with the
        ' same Y and Z. So every row has the same length and lies parallel to the world X axis.
        dimEnd = New Point3d(PointXReader2.GetX(dimStart) + DataTables.GetDouble(21), PointYReader2.GetY(dimStart), CoordinateZ.GetZ(dimStart))
        ' The middle point is computed from the start point and a curve from start to end made by
        ' CurveFactory2. It is passed to AnnotationFactory as the third point.
        dimMid = MidpointCalculator.Compute(dimStart, CurveFactory2.Create(dimStart, dimEnd))
        ' Creates the annotation on a document wrapper built from doc. The annotation type comes
        ' from int table index 5, cast to AnnotationType. dimEnd is passed before dimStart, and
        ' rows 2 to 7 all use this order.
        AnnotationSetter02.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), sectionPlane, dimEnd, dimStart, dimMid))
        ' Row 2 text is a string table prefix followed by the measure times table entry 32 divided
        ' by table entry 31, then rounded. For example, a measure m is shown as round(m × t32 /
        ' t31). Rows 4 and 6 use the same scaling; rows 3, 5 and 7 show the measure unscaled.
        DrawingAttributeSetter.SetText(AnnotationGetter02.Fetch(Me), TextFormatter3.Concat(StringTable.GetString(95166), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter02.Fetch(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2)))))

        ' Row 3 lowers Z by the extra table value at index 24. Rows 4 to 7 use indices 23, 38, 61
        ' and 64, so changing one of these entries moves only its own row.
        dimStart = New Point3d(PointXReader2.GetX(ReferencePointSource.GetPoint(Me)), DataTables.GetDouble(13), -SingletonHolder468.GetScale(current) * DataTables.GetDouble(92) - DataTables.GetDouble(24))
        dimEnd = New Point3d(PointXReader2.GetX(dimStart) + DataTables.GetDouble(21), PointYReader2.GetY(dimStart), CoordinateZ.GetZ(dimStart))
        dimMid = MidpointCalculator.Compute(dimStart, CurveFactory2.Create(dimStart, dimEnd))
        AnnotationSetter03.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), sectionPlane, dimEnd, dimStart, dimMid))
        ' Same text form as row 2, but without the t32 / t31 factor. Only the string table prefix
        ' and the annotation slot differ between these rows.
        DrawingAttributeSetter.SetText(AnnotationGetter03.Fetch(Me), TextFormatter3.Concat(StringTable.GetString(95110), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter03.Fetch(Me), DataTables.GetInt(2)))))

        dimStart = New Point3d(PointXReader2.GetX(ReferencePointSource.GetPoint(Me)), DataTables.GetDouble(13), -SingletonHolder468.GetScale(current) * DataTables.GetDouble(92) - DataTables.GetDouble(23))
        dimEnd = New Point3d(PointXReader2.GetX(dimStart) + DataTables.GetDouble(21), PointYReader2.GetY(dimStart), CoordinateZ.GetZ(dimStart))
        dimMid = MidpointCalculator.Compute(dimStart, CurveFactory2.Create(dimStart, dimEnd))
        AnnotationSetter04.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), sectionPlane, dimEnd, dimStart, dimMid))
        ' Row 4 scales its measure by t32 / t31 again, following the pattern of every other row.
        DrawingAttributeSetter.SetText(AnnotationGetter04.Fetch(Me), TextFormatter3.Concat(StringTable.GetString(95221), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter04.Fetch(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2)))))

        dimStart = New Point3d(PointXReader2.GetX(ReferencePointSource.GetPoint(Me)), DataTables.GetDouble(13), -SingletonHolder468.GetScale(current) * DataTables.GetDouble(92) - DataTables.GetDouble(38))
        dimEnd = New Point3d(PointXReader2.GetX(dimStart) + DataTables.GetDouble(21), PointYReader2.GetY(dimStart), CoordinateZ.GetZ(dimStart))
        dimMid = MidpointCalculator.Compute(dimStart, CurveFactory2.Create(dimStart, dimEnd))
        AnnotationSetter05.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), sectionPlane, dimEnd, dimStart, dimMid))
        DrawingAttributeSetter.SetText(AnnotationGetter05.Fetch(Me), TextFormatter3.Concat(StringTable.GetString(95197), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter05.Fetch(Me), DataTables.GetInt(2)))))

        dimStart = New Point3d(PointXReader2.GetX(ReferencePointSource.GetPoint(Me)), DataTables.GetDouble(13), -SingletonHolder468.GetScale(current) * DataTables.GetDouble(92) - DataTables.GetDouble(61))
        dimEnd = New Point3d(PointXReader2.GetX(dimStart) + DataTables.GetDouble(21), PointYReader2.GetY(dimStart), CoordinateZ.GetZ(dimStart))
        dimMid = MidpointCalculator.Compute(dimStart, CurveFactory2.Create(dimStart, dimEnd))
        AnnotationSetter06.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), sectionPlane, dimEnd, dimStart, dimMid))
        DrawingAttributeSetter.SetText(AnnotationGetter06.Fetch(Me), TextFormatter3.Concat(StringTable.GetString(94976), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter06.Fetch(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2)))))

        dimStart = New Point3d(PointXReader2.GetX(ReferencePointSource.GetPoint(Me)), DataTables.GetDouble(13), -SingletonHolder468.GetScale(current) * DataTables.GetDouble(92) - DataTables.GetDouble(64))
        dimEnd = New Point3d(PointXReader2.GetX(dimStart) + DataTables.GetDouble(21), PointYReader2.GetY(dimStart), CoordinateZ.GetZ(dimStart))
        dimMid = MidpointCalculator.Compute(dimStart, CurveFactory2.Create(dimStart, dimEnd))
        AnnotationSetter07.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), sectionPlane, dimEnd, dimStart, dimMid))
        DrawingAttributeSetter.SetText(AnnotationGetter07.Fetch(Me), TextFormatter3.Concat(StringTable.GetString(95089), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter07.Fetch(Me), DataTables.GetInt(2)))))

        ' The direction vector takes the first and second components from CurveLengthProvider's
        ' vector for the current object. Its middle coordinate is the value at double table index
        ' 13.
        direction = New Vector3d(SingletonHolder520.GetFirst(CurveLengthProvider.GetVector(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), DataTables.GetDouble(13), SingletonHolder14.GetSecond(CurveLengthProvider.GetVector(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))))
        ' offsetPoint combines a point of the object found by CurveOwnerLookup with the same
        ' offset-scaled normal used for the upper and lower points.
        offsetPoint = MidpointCalculator.Compute(PointReader.GetPoint(CurveOwnerLookup.Find(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), VectorScaler3.Scale(ProfileSource.GetOffset(Me), NormalCalc.GetNormal(sectionPlane)))
        ' Annotation 08 runs from a point on Me's outline curve to offsetPoint. Its offset is
        ' negated (minus scale times table entry 50), and it uses the direction vector built
        ' above.
        AnnotationSetter08.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(OutlineCurveSource.GetCurve(Me)), offsetPoint, xAxis, -SingletonHolder468.GetScale(current) * DataTables.GetDouble(50), direction))
        DrawingAttributeSetter.SetText(AnnotationGetter08.Fetch(Me), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter08.Fetch(Me), DataTables.GetInt(2))))

        ' Builds the tangent from AngleConverter's output, with the two components in the reverse
        ' order of the direction vector above (second, first, then the table-13 value).
        tangent = New Vector3d(SingletonHolder14.GetSecond(AngleConverter.Convert(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), SingletonHolder520.GetFirst(AngleConverter.Convert(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), DataTables.GetDouble(13))
        ' Rotates the tangent using the current object's vector and a fixed axis from
        ' UnitVectorProvider. This must run before annotation 09 and before the tangent is
        ' unitized for dimension 16, because both read the rotated value.
        VectorMath.Rotate(tangent, CurveLengthProvider.GetVector(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), UnitVectorProvider.GetAxis())
        AnnotationSetter09.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(CurveOwnerLookup.Find(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), AnchorPointReader.GetPoint(OutlineCurveSource.GetCurve(Me)), xAxis, SingletonHolder468.GetScale(current) * DataTables.GetDouble(33), tangent))
        DrawingAttributeSetter.SetText(AnnotationGetter09.Fetch(Me), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter09.Fetch(Me), DataTables.GetInt(2))))

        ' Intersects Me's sweep with the section plane from SectionPlaneSource, not the insert
        ' plane used elsewhere in this method, and takes the item at int table index 0.
        sectionPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(SweepSource.GetSweep(Me), SectionPlaneSource.GetPlane(Me), DataTables.GetDouble(16)), DataTables.GetInt(0)))
        ' Finds the closest point on the first face of the current object's brep. u and v are
        ' passed by reference and come back filled for PointAt on the next line.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.Convert(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), DataTables.GetInt(0)), sectionPoint, u, v)
        surfacePoint = SurfacePointEvaluator.PointAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.Convert(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), DataTables.GetInt(0)), u, v)
        ' Maps the face point onto a fresh read of the insert plane, so both ends of annotation 10
        ' relate to that plane.
        surfacePoint = PlanePointMapper.ClosestPoint(InsertPlaneSource.GetPlane(Me), surfacePoint)
        ' Annotation 10 runs from the mapped surface point to sectionPoint. Its offset uses double
        ' table entry 13, and its last argument is a curve between the two points.
        AnnotationSetter10.Assign(Me, ArrowGeometryFactory.Create(surfacePoint, sectionPoint, xAxis, SingletonHolder468.GetScale(current) * DataTables.GetDouble(13), CurveFactory2.Create(sectionPoint, surfacePoint)))
        DrawingAttributeSetter.SetText(AnnotationGetter10.Fetch(Me), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter10.Fetch(Me), DataTables.GetInt(2))))

        ' Annotation 11 joins the anchor of the second outline curve to the anchor of the current
        ' object's curve. Its offset is minus scale times table entry 263, and it uses the
        ' unitized plane normal.
        AnnotationSetter11.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetPoint(SecondOutlineCurveSource.GetCurve(Me)), AnchorPointReader.GetPoint(CurveSourceFinder.GetCurve(current)), xAxis, -SingletonHolder468.GetScale(current) * DataTables.GetDouble(263), VectorUnitizer.Unitize(normal)))
        DrawingAttributeSetter.SetText(AnnotationGetter11.Fetch(Me), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter11.Fetch(Me), DataTables.GetInt(2))))

        ' Annotation 12 spans the outline control points at int table indices 4 and 1 and has a
        ' negative offset. Annotation 13 below spans indices 2 and 0 with a positive offset, so
        ' the two labels fall on opposite sides. The outline curve must have control points at all
        ' of these indices.
        AnnotationSetter12.Assign(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            xAxis,
            -SingletonHolder468.GetScale(current) * DataTables.GetDouble(83),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))
        ' Here the string table text is added after the rounded number, unlike the stacked rows,
        ' which put it before.
        DrawingAttributeSetter.SetText(AnnotationGetter12.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter12.Fetch(Me), DataTables.GetInt(2))), StringTable.GetString(94911)))

        AnnotationSetter13.Assign(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            xAxis,
            SingletonHolder468.GetScale(current) * DataTables.GetDouble(83),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(0))))))
        DrawingAttributeSetter.SetText(AnnotationGetter13.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter13.Fetch(Me), DataTables.GetInt(2))), StringTable.GetString(94911)))

        GuideLineSetter01.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))
        GuideLineSetter02.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(4))))))
        GuideLineSetter03.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(OutlineCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))

        ' The second outline curve gets the same layout as the first. Annotation 14 spans 2→0 with
        ' a positive offset, and annotation 15 spans 4→1 with a negative offset.
        AnnotationSetter14.Assign(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            xAxis,
            SingletonHolder468.GetScale(current) * DataTables.GetDouble(83),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(0))))))
        DrawingAttributeSetter.SetText(AnnotationGetter14.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter14.Fetch(Me), DataTables.GetInt(2))), StringTable.GetString(94911)))

        AnnotationSetter15.Assign(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            xAxis,
            -SingletonHolder468.GetScale(current) * DataTables.GetDouble(83),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))
        DrawingAttributeSetter.SetText(AnnotationGetter15.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter15.Fetch(Me), DataTables.GetInt(2))), StringTable.GetString(94911)))

        GuideLineSetter04.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))
        GuideLineSetter05.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(4))))))
        GuideLineSetter06.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SecondOutlineCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))

        ' A measure equal to the double table entry 13 value is replaced by the entry 16 value
        ' before the dimension is built. So DimensionFactory never receives the first value for
        ' this measure.
        If MeasureGetter16.Fetch(Me) = DataTables.GetDouble(13) Then MeasureSetter16.Assign(Me, DataTables.GetDouble(16))
        yUnit = VectorUnitizer.Unitize(yAxis)
        ' The unitized, already rotated tangent is the direction for dimension 16.
        tangentUnit = VectorUnitizer.Unitize(tangent)
        ' Dimension 16 starts at a point on the outline curve and receives the measure negated.
        ' Its last argument is the object scale divided by double table entry 24.
        AnnotationSetter16.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(OutlineCurveSource.GetCurve(Me)), xAxis, tangentUnit, SingletonHolder468.GetScale(current) * DataTables.GetDouble(16), -MeasureGetter16.Fetch(Me), SingletonHolder468.GetScale(current) / DataTables.GetDouble(24)))
        ' Matches the entry 16 value, whether it was original or substituted above. For that value
        ' the text shows the integer at int table index 0 instead of the converted measure,
        ' followed by the same string table suffix.
        If MeasureGetter16.Fetch(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AnnotationGetter16.Fetch(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(94909)))
        Else
            DrawingAttributeSetter.SetText(AnnotationGetter16.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter16.Fetch(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(94909)))
        End If

        ' Applies the same substitution rule to measure 17, so a value equal to table entry 13
        ' never reaches DimensionFactory.
        If MeasureGetter17.Fetch(Me) = DataTables.GetDouble(13) Then MeasureSetter17.Assign(Me, DataTables.GetDouble(16))
        ' Dimension 17 starts at the second outline's anchor and follows the direction of the
        ' current object's curve. Unlike dimension 16, it takes the measure without negation.
        AnnotationSetter17.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(SecondOutlineCurveSource.GetCurve(Me)), xAxis, CurveDirectionProvider.GetDirection(CurveSourceFinder.GetCurve(current)), SingletonHolder468.GetScale(current) * DataTables.GetDouble(16), MeasureGetter17.Fetch(Me), SingletonHolder468.GetScale(current) / DataTables.GetDouble(24)))
        If MeasureGetter17.Fetch(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AnnotationGetter17.Fetch(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(94909)))
        Else
            DrawingAttributeSetter.SetText(AnnotationGetter17.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter17.Fetch(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(94909)))
        End If
        Return result
    End Function

    Friend Function DrawBrepDimensions(doc As RhinoDoc) As Boolean
        Dim result As Boolean
        ' Uses the section plane from SectionPlaneSource, so intersections and axes here differ
        ' from DrawCurveDimensions, which uses the insert plane.
        Dim sectionPlane As New Plane(SectionPlaneSource.GetPlane(Me))
        Dim xAxis As Vector3d = FrameVectorCalc.GetXAxis(sectionPlane)
        Dim yAxis As Vector3d = PlaneAxisGetter.GetYAxis(sectionPlane)
        Dim normal As Vector3d = NormalCalc.GetNormal(sectionPlane)
        Dim current As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())

        ' The brep slot is rebuilt only when FlagEvaluator returns True. Its two Boolean arguments
        ' come from comparing int table entries 2 and 0 against zero.
        If FlagEvaluator.Evaluate(BrepSelector.Select(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' ConditionCheck on the current object decides whether the brep comes from BrepLookup
            ' or from FallbackBrepSource.
            If ConditionCheck.Check(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) Then
                If BrepLookup.GetBrep(Me) IsNot Nothing Then
                    ' In VB an upper bound of n - 1 gives n elements, so the array length equals
                    ' int table entry 2. Only the element at index 0 is filled; any other elements
                    ' stay Nothing when the array reaches BrepJoiner2.Join.
                    Dim breps(DataTables.GetInt(2) - 1) As Brep
                    breps(DataTables.GetInt(0)) = BrepLookup.GetBrep(Me)
                    ' Joins the array against the section plane and stores the result in Me's brep
                    ' slot, replacing what was there.
                    BrepSlotSetter.SetBrep(Me, BrepJoiner2.Join(breps, sectionPlane))
                Else
                    BrepSlotSetter.SetBrep(Me, EmptyBrepSource.Create())
                End If
            Else
                ' Both branches test the brep they join before joining. When that brep is absent,
                ' the slot gets a freshly created empty brep instead of the previous one.
                If FallbackBrepSource.GetBrep(Me) IsNot Nothing Then
                    Dim fallbackBreps(DataTables.GetInt(2) - 1) As Brep
                    fallbackBreps(DataTables.GetInt(0)) = FallbackBrepSource.GetBrep(Me)
                    BrepSlotSetter.SetBrep(Me, BrepJoiner2.Join(fallbackBreps, sectionPlane))
                Else
                    BrepSlotSetter.SetBrep(Me, EmptyBrepSource.Create())
                End If
            End If
        End If

        ' Same intersection and Y ordering as in DrawCurveDimensions, but against the section
        ' plane.
        Dim hits As CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.GetCurve(current), sectionPlane, DataTables.GetDouble(16))
        Dim upperPoint, lowerPoint As Point3d
        Dim baseLine As NurbsCurve
        Dim crossPoint As Point3d
        Dim parameter As Double
        Dim curvePoint As Point3d

        If PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(0)))) > PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(2)))) Then
            upperPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(0)))
            lowerPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(2)))
        Else
            upperPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(2)))
            lowerPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(hits, DataTables.GetInt(0)))
        End If
        upperPoint = PointProjector.Move(VectorScaler3.Scale(ProfileSource.GetOffset(Me), NormalCalc.GetNormal(sectionPlane)), upperPoint)
        lowerPoint = PointProjector.Move(VectorScaler3.Scale(ProfileSource.GetOffset(Me), NormalCalc.GetNormal(sectionPlane)), lowerPoint)
        ' Unlike in DrawCurveDimensions, this baseLine is used: the closest-point search for
        ' annotation 10 runs on it.
        baseLine = CurveConverter2.ToNurbs(New Line(upperPoint, lowerPoint))

        ' crossPoint is the first intersection between Me's sweep and the section curve.
        ' Tolerances come from double table entries 21 and 14.
        crossPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(SweepSource.GetSweep(Me), SectionCurveSource.GetCurve(Me), DataTables.GetDouble(21), DataTables.GetDouble(14)), DataTables.GetInt(0)))
        ' parameter is filled by reference with the position on baseLine closest to crossPoint.
        ' The next line evaluates that position into curvePoint.
        CurveParameterFinder.ClosestPoint(baseLine, crossPoint, parameter)
        curvePoint = CurvePointEvaluator.PointAt(baseLine, parameter)
        ' This writes annotation 10, the same slot DrawCurveDimensions fills, so the later call
        ' wins. The offset here is table entry 13 alone, not multiplied by the object scale.
        AnnotationSetter10.Assign(Me, ArrowGeometryFactory.Create(curvePoint, crossPoint, xAxis, DataTables.GetDouble(13), normal))
        DrawingAttributeSetter.SetText(AnnotationGetter10.Fetch(Me), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter10.Fetch(Me), DataTables.GetInt(2))))

        ' Annotations 18 and 19 mirror each other. The section curve's anchor is paired with
        ' upperPoint at plus scale times table entry 263, and another point of the curve is paired
        ' with lowerPoint at the negated offset.
        AnnotationSetter18.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetPoint(SectionCurveSource.GetCurve(Me)), upperPoint, xAxis, SingletonHolder468.GetScale(current) * DataTables.GetDouble(263), normal))
        DrawingAttributeSetter.SetText(AnnotationGetter18.Fetch(Me), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter18.Fetch(Me), DataTables.GetInt(2))))

        AnnotationSetter19.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(SectionCurveSource.GetCurve(Me)), lowerPoint, xAxis, -SingletonHolder468.GetScale(current) * DataTables.GetDouble(263), normal))
        DrawingAttributeSetter.SetText(AnnotationGetter19.Fetch(Me), NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter19.Fetch(Me), DataTables.GetInt(2))))

        ' Annotations 20 and 21 span section-curve control points 1→5 and 6→7. Both use minus
        ' scale times table entry 10, so they sit on the same side.
        AnnotationSetter20.Assign(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
            xAxis,
            -SingletonHolder468.GetScale(current) * DataTables.GetDouble(10),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
        DrawingAttributeSetter.SetText(AnnotationGetter20.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter20.Fetch(Me), DataTables.GetInt(2))), StringTable.GetString(94948)))

        AnnotationSetter21.Assign(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
            xAxis,
            -SingletonHolder468.GetScale(current) * DataTables.GetDouble(10),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))
        DrawingAttributeSetter.SetText(AnnotationGetter21.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter21.Fetch(Me), DataTables.GetInt(2))), StringTable.GetString(94948)))

        GuideLineSetter07.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
        GuideLineSetter08.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(6))))))
        GuideLineSetter09.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))

        ' Annotations 22 and 23 span 4→1 and 0→2 with the same negative offset as 20 and 21, and
        ' all four use the same string table suffix.
        AnnotationSetter22.Assign(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            xAxis,
            -SingletonHolder468.GetScale(current) * DataTables.GetDouble(10),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))
        DrawingAttributeSetter.SetText(AnnotationGetter22.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter22.Fetch(Me), DataTables.GetInt(2))), StringTable.GetString(94948)))

        AnnotationSetter23.Assign(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            xAxis,
            -SingletonHolder468.GetScale(current) * DataTables.GetDouble(10),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))
        DrawingAttributeSetter.SetText(AnnotationGetter23.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter23.Fetch(Me), DataTables.GetInt(2))), StringTable.GetString(94948)))

        GuideLineSetter10.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))
        GuideLineSetter11.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(4))))))
        GuideLineSetter12.Assign(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(SectionCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))

        ' The same substitution as in DrawCurveDimensions: a measure equal to table entry 13
        ' becomes entry 16 before dimension 24 is built.
        If MeasureGetter24.Fetch(Me) = DataTables.GetDouble(13) Then MeasureSetter24.Assign(Me, DataTables.GetDouble(16))
        ' Dimension 24 starts at the section curve's anchor, uses the Y axis as it is and the
        ' positive measure, and is scaled by the object scale divided by double table entry 23.
        AnnotationSetter24.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(SectionCurveSource.GetCurve(Me)), xAxis, yAxis, SingletonHolder468.GetScale(current) * DataTables.GetDouble(16), MeasureGetter24.Fetch(Me), SingletonHolder468.GetScale(current) / DataTables.GetDouble(23)))
        If MeasureGetter24.Fetch(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AnnotationGetter24.Fetch(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(94970)))
        Else
            DrawingAttributeSetter.SetText(AnnotationGetter24.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter24.Fetch(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(94970)))
        End If

        If MeasureGetter25.Fetch(Me) = DataTables.GetDouble(13) Then MeasureSetter25.Assign(Me, DataTables.GetDouble(16))
        ' Dimension 25 starts at another point of the section curve, uses the unitized Y axis and
        ' the negated measure, so it is drawn opposite to dimension 24.
        AnnotationSetter25.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(SectionCurveSource.GetCurve(Me)), xAxis, VectorUnitizer.Unitize(yAxis), SingletonHolder468.GetScale(current) * DataTables.GetDouble(16), -MeasureGetter25.Fetch(Me), SingletonHolder468.GetScale(current) / DataTables.GetDouble(23)))
        ' As with dimension 24, the entry 16 value prints the integer at int table index 0. Any
        ' other value prints round(m × t32 / t31) with the same suffix.
        If MeasureGetter25.Fetch(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AnnotationGetter25.Fetch(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(94970)))
        Else
            DrawingAttributeSetter.SetText(AnnotationGetter25.Fetch(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.RoundValue(MeasureGetter25.Fetch(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(94970)))
        End If
        Return result
    End Function

End Class
