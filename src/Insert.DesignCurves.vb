Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect
Imports Rhino.Geometry.Morphs

Partial Public Class Insert

    ''' <summary>
    ''' Builds every design curve of the insert from the current last: section planes, projected
    ''' section points, section curves, heel and edge curves, the outline, the closed outline,
    ''' and a top outline trimmed against the shell. Optional marker curves are added at the
    ''' end. Several early exits return the shared failure result and leave fields on Me partly
    ''' updated. The method also adds and deletes temporary document objects.
    ''' </summary>
    Public Function DesignCurves(doc As Rhino.RhinoDoc, LastBoundaryBrep As Brep) As Boolean
        ' These locals are scratch values shared by the whole method. surfaceU and surfaceV
        ' receive every closest-point result on face 0 of the last's brep. startParam and endParam
        ' are reused by many unrelated trims, so each use must set both parameters again before
        ' CurveTrimmer.Trim reads them.
        Dim surfaceU As Double, surfaceV As Double, startParam As Double, endParam As Double
        ' hitPoints is handed ByRef to each projection intersection and refilled by every call.
        ' Only the element at index GetInt(0) is read, right after the call that filled it, so
        ' each read has to stay next to its own call.
        Dim hitPoints As Point3d() = Nothing
        ' sectionCurves is filled by the intersection of the boundary brep with cutPlane and is
        ' then replaced by its joined form. The scan for the curve with the lowest start X reads
        ' only the joined array.
        Dim sectionCurves As Curve() = Nothing
        ' lowestCurve stays Nothing when no joined section curve starts below the initial minX. In
        ' that case the heel plane intersection is handed Nothing as its curve.
        Dim lowestCurve As NurbsCurve = Nothing
        ' thirdParam is used only in the guide-part branches, where it marks the end of the offset
        ' part. curveParam serves the edge curve, the toe tangent and the final seam move, and a
        ' closest-point call refreshes it before each use.
        Dim thirdParam As Double, curveParam As Double
        ' shellCurves receives the intersection curves between the trim shell and TrimBrep. They
        ' are joined, and only the first joined curve becomes the top outline.
        Dim shellCurves As Curve() = Nothing
        ' attemptCount has no initializer, so it starts at zero. It counts the SubD retry steps
        ' and also scales the last Z translation applied after a successful retry.
        Dim attemptCount As Integer
        ' checkVector first holds the last's surface normal at a section start, whose Z component
        ' picks the offset sign. At the end of the method it holds the top outline tangent at the
        ' new seam.
        Dim checkVector As Vector3d
        ' pointA and pointB are reused. They first hold the edge curve's start and end, and later
        ' the two ends of the second heel twist axis.
        Dim pointA As Point3d, pointB As Point3d
        ' tangentA and tangentB are reused. They first hold the edge curve's end tangents, and
        ' later the tangents forced onto the interpolated top outline in the guide-part branches.
        Dim tangentA As Vector3d, tangentB As Vector3d
        ' Each leaf of the ProfileSource and EndHeight selection sizes outlinePoints with its own
        ' ReDim and assigns it. The array is therefore set on every path before either
        ' interpolation reads it.
        Dim outlinePoints As Point3d()

        ' The start message from the string table is printed before any state on Me changes.
        ConsoleOutput.WriteLine(StringTable.GetString(48686))
        ' currentLast caches the last once. Many later lines mix this cached reference with fresh
        ' lookups through the same SingletonHolder456 and SingletonHolder455 chain, and the
        ' section data only line up while both return the same last.
        Dim currentLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
        ' CType throws InvalidCastException if the duplicate is not a NurbsCurve.
        GuideCurveWriter.SetCurve(Me, CType(CurveConverter3.Duplicate(LastOutlineReader.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NurbsCurve))
        ' This finds the UV of the owner curve's start point on face 0 of the last's brep, and the
        ' next line reads the surface normal at that UV. Every later closest-point call overwrites
        ' surfaceU and surfaceV again.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), PointReader.GetStart(CurveOwnerLookup.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), surfaceU, surfaceV)
        ' surfaceNormal is kept for the whole method. It orients the heel height plane and feeds
        ' the cross product that sets the side vector of the heel plane.
        Dim surfaceNormal As Vector3d = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), surfaceU, surfaceV)
        ' When the angle between surfaceNormal and the NullVectorSource vector falls below the
        ' constant, the normal is reversed. The same angle-and-reverse rule orients the toe normal
        ' and the normals of sections 3 to 8, so all of them are turned to one side by a single
        ' test.
        If VectorAngleCalculator.Calculate(surfaceNormal, NullVectorSource.GetVector()) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(surfaceNormal)
        ' axisDirection is used only in the cross product with surfaceNormal that builds the side
        ' vector of the heel plane.
        Dim axisDirection As Vector3d = CurveTangentProvider.GetDirection(LastAxisReader.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())))

        ' Only the origin of the last's base plane is taken. basePlane gets fresh axes from the
        ' two constant vectors below and then the two rotations.
        Dim planeOrigin As Point3d = PointFactory2.GetOrigin(LastBasePlaneReader.GetPlane(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())))
        ' The Plane constructor takes yAxis as its X direction and zAxis as its Y direction.
        ' basePlane's normal is therefore their cross product until the rotations act on it.
        Dim yAxis As New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(21), NumericConstants.GetDouble(13))
        Dim zAxis As New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(21))
        ' After its rotations, basePlane is used in three places: for baseHit on the source curve,
        ' for the X axis and normal shared by section planes 1 and 2, and for the cut point on
        ' SweepSource when a twist is active.
        Dim basePlane As New Plane(planeOrigin, yAxis, zAxis)
        ' The second rotation axis takes its X and Z from SingletonHolder520 and
        ' SingletonHolder14 evaluated at the first angle. It is a fixed vector and is not
        ' taken from the already rotated plane.
        PlaneRotator.Rotate(basePlane, CurveLengthProvider.GetValue(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(21), NumericConstants.GetDouble(13)))
        ' The first rotation, by the CurveLengthProvider value, runs before this one, by the
        ' AngleConverter value. Rotations about different axes do not commute, so swapping the two
        ' calls gives a different plane.
        PlaneRotator.Rotate(basePlane, AngleConverter.GetValue(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), New Vector3d(-SingletonHolder520.Evaluate(CurveLengthProvider.GetValue(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetDouble(13), -SingletonHolder14.Evaluate(CurveLengthProvider.GetValue(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())))))
        ' BasePoint is the point at CenterOffset length along the guide curve written just above,
        ' so the guide curve must be stored before this line runs.
        BasePointWriter.SetPoint(Me, CurveParameterPoint.PointAtLength(GuideCurveReader.GetCurve(Me), CenterOffsetReader.GetValue(Me)))
        ' BasePoint is rewritten from its own first value. X is kept, the middle coordinate
        ' becomes the constant, and Z takes what PointYReader2 returns for the first value, so
        ' this line must follow the previous write.
        BasePointWriter.SetPoint(Me, New Point3d(PointXReader2.GetValue(BasePointReader.GetPoint(Me)), NumericConstants.GetDouble(13), PointYReader2.GetValue(BasePointReader.GetPoint(Me))))
        ' The section line is split around BasePoint in the ratio of SingletonHolder506 to
        ' SingletonHolder512, and its full length is SingletonHolder518. For example, length
        ' 100 with 30 and 70 puts the tail 30 on one side and the head 70 on the other. A zero
        ' sum of the two holders yields Infinity or NaN, because Double division does not
        ' throw.
        Dim lineTail As New Point3d(PointXReader2.GetValue(BasePointReader.GetPoint(Me)), PointYReader2.GetValue(BasePointReader.GetPoint(Me)) + SingletonHolder518.GetValue(currentLast) * SingletonHolder506.GetValue(currentLast) / (SingletonHolder506.GetValue(currentLast) + SingletonHolder512.GetValue(currentLast)), NumericConstants.GetDouble(13))
        ' The head end lies below BasePoint by SingletonHolder518 times SingletonHolder512 over
        ' the same sum. Both ends keep BasePoint's X and the constant Z, so before rotation the
        ' line differs only in its middle coordinate. The head and tail pieces add up to
        ' SingletonHolder518.
        Dim sectionLine As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(lineTail, New Point3d(PointXReader2.GetValue(BasePointReader.GetPoint(Me)), PointYReader2.GetValue(BasePointReader.GetPoint(Me)) - SingletonHolder518.GetValue(currentLast) * SingletonHolder512.GetValue(currentLast) / (SingletonHolder506.GetValue(currentLast) + SingletonHolder512.GetValue(currentLast)), NumericConstants.GetDouble(13))))
        ' The rotation angle is -(GetDouble(48) - SingletonHolder519). It is zero when the
        ' holder equals that constant. The outline branches at 444, 523 and 632 test the same
        ' equality, so the rotated and unrotated cases stay paired.
        CurveRotator.Rotate(sectionLine, -(NumericConstants.GetDouble(48) - SingletonHolder519.GetValue(currentLast)), NullVectorSource.GetVector(), BasePointReader.GetPoint(Me))
        ' lineStart and lineEnd are read after the rotation, so the axis curve and the start and
        ' end planes all follow the rotated line.
        Dim lineStart As Point3d = PointReader.GetStart(sectionLine)
        Dim lineEnd As Point3d = AnchorPointReader.GetEnd(sectionLine)
        ' On the inner side, the line end is replaced by a combination of start and end. The
        ' axis curve at 48 and the end plane at 49 are built from the replaced point.
        If InnerSideFlag.GetValue(Me) Then lineEnd = PointCombiner.Combine(lineStart, lineEnd)
        ' The axis curve is stored from the final lineStart and lineEnd, including the inner-side
        ' replacement of the end.
        AxisCurveWriter.SetCurve(Me, CurveConverter2.ToNurbsCurve(New Line(lineStart, lineEnd)))
        ' Both planes take the DefaultPlaneFactory vector as their normal, so they are parallel
        ' and differ only in origin. The source curve is cut by each of them to give endHit and
        ' startHit.
        Dim endPlane As New Plane(lineEnd, DefaultPlaneFactory.GetVector())
        Dim startPlane As New Plane(lineStart, DefaultPlaneFactory.GetVector())
        ' lineEnd was already replaced at 47, so this combines the replaced end with the
        ' start. Swapping these two steps would move the end plane.
        If InnerSideFlag.GetValue(Me) Then endPlane = New Plane(PointCombiner.Combine(lineEnd, lineStart), DefaultPlaneFactory.GetVector())

        ' Each hit takes the first intersection, so the source curve must cross basePlane,
        ' endPlane and startPlane at least once.
        Dim baseHit As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), basePlane, NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        ' endHit is where the source curve crosses endPlane. It bounds the front segment, and it
        ' places section 6 and feeds flatPoint6.
        Dim endHit As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), endPlane, NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        ' startHit is where the source curve crosses startPlane. It starts the rear segment when
        ' InnerSideFlag is off, and it places section 7.
        Dim startHit As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), startPlane, NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        ' offsetPoint lies at OffsetLength along the source curve. It is the origin of section 1's
        ' plane and, without any depth shift, the start of section 1's projection line.
        Dim offsetPoint As Point3d = CurveParameterPoint.PointAtLength(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), OffsetLengthReader.GetValue(Me))
        ' startParam and endParam here bracket the front segment between baseHit and endHit. Both
        ' are overwritten right after the segment is trimmed.
        CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), baseHit, startParam)
        CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), endHit, endParam)
        ' frontSegment is the part of the source curve between the base plane crossing and the end
        ' plane crossing. Sections 3 to 5 are spaced along it by length rather than by parameter.
        Dim frontSegment As Curve = CurveTrimmer.Trim(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), startParam, endParam)
        ' The three points sit at fixed fractions of frontSegment's length. Sections 3 to 5
        ' are placed at them.
        Dim segmentPoint1 As Point3d = CurveParameterPoint.PointAtLength(frontSegment, CurveLengthCalculator.GetLength(frontSegment) * NumericConstants.GetDouble(21) / NumericConstants.GetDouble(5))
        Dim segmentPoint2 As Point3d = CurveParameterPoint.PointAtLength(frontSegment, CurveLengthCalculator.GetLength(frontSegment) * NumericConstants.GetDouble(1) / NumericConstants.GetDouble(5))
        ' The three PointAtLength calls share one divisor and differ only in their numerator
        ' constant. They are measured from frontSegment's own start, so they move whenever baseHit
        ' moves.
        Dim segmentPoint3 As Point3d = CurveParameterPoint.PointAtLength(frontSegment, CurveLengthCalculator.GetLength(frontSegment) * NumericConstants.GetDouble(58) / NumericConstants.GetDouble(5))
        ' startParam was last set from baseHit for frontSegment. Here it is reset so that
        ' rearSegment starts at startHit, or at endHit on the inner side (64). frontSegment
        ' must be trimmed before this reuse.
        CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), startHit, startParam)
        If InnerSideFlag.GetValue(Me) Then CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), endHit, startParam)
        ' The rear segment runs to the end point of the source curve, so its length depends on
        ' where startHit or endHit falls.
        CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), AnchorPointReader.GetEnd(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), endParam)
        ' rearSegment runs from startHit (endHit on the inner side) to the end of the source
        ' curve.
        Dim rearSegment As Curve = CurveTrimmer.Trim(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), startParam, endParam)
        ' rearPoint sits at a constant fraction of rearSegment's length and becomes the origin of
        ' section 8.
        Dim rearPoint As Point3d = CurveParameterPoint.PointAtLength(rearSegment, CurveLengthCalculator.GetLength(rearSegment) * NumericConstants.GetDouble(21) / NumericConstants.GetDouble(1))
        ' Y is replaced by a constant and X and Z are kept, so the flat points share one plane
        ' before the depth shift.
        Dim flatPoint3 As New Point3d(PointXReader2.GetValue(segmentPoint1), NumericConstants.GetDouble(13), CoordinateZ.GetValue(segmentPoint1))
        ' flatPoint4 to flatPoint8 follow the same flattening rule. flatPoint6 and flatPoint7 come
        ' straight from endHit and startHit, not from a segment fraction.
        Dim flatPoint4 As New Point3d(PointXReader2.GetValue(segmentPoint2), NumericConstants.GetDouble(13), CoordinateZ.GetValue(segmentPoint2))
        Dim flatPoint5 As New Point3d(PointXReader2.GetValue(segmentPoint3), NumericConstants.GetDouble(13), CoordinateZ.GetValue(segmentPoint3))
        Dim flatPoint6 As New Point3d(PointXReader2.GetValue(endHit), NumericConstants.GetDouble(13), CoordinateZ.GetValue(endHit))
        Dim flatPoint7 As New Point3d(PointXReader2.GetValue(startHit), NumericConstants.GetDouble(13), CoordinateZ.GetValue(startHit))
        Dim flatPoint8 As New Point3d(PointXReader2.GetValue(rearPoint), NumericConstants.GetDouble(13), CoordinateZ.GetValue(rearPoint))
        ' planeXAxis and planeNormal are read from basePlane after both rotations, so sections 1
        ' and 2 inherit the rotated frame.
        Dim planeXAxis As Vector3d = PlaneAxisGetter.GetAxis(basePlane)
        Dim planeNormal As Vector3d = NormalCalc.GetNormal(basePlane)
        ' Sections 1 and 2 share basePlane's axes. Sections 3 to 8 use the surface normal at
        ' their own point.
        Section1PlaneWriter.SetPlane(Me, New Plane(offsetPoint, planeXAxis, planeNormal))
        ' Section 2 sits at baseHit with the same axes. The Plane constructor takes basePlane's
        ' normal as its Y direction, so section 2's own normal is the cross product of planeXAxis
        ' and planeNormal, not basePlane's normal.
        Section2PlaneWriter.SetPlane(Me, New Plane(baseHit, planeXAxis, planeNormal))

        ' Sections 3 to 8 each repeat three steps: find the UV nearest their point on face 0, read
        ' the normal there, and flip it by the angle rule. The UV from one section must not be
        ' reused for the next point.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), segmentPoint1, surfaceU, surfaceV)
        Dim normal As Vector3d = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), surfaceU, surfaceV)
        If VectorAngleCalculator.Calculate(normal, NullVectorSource.GetVector()) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(normal)
        ' The plane's X direction is the UnitVectorProvider vector and the surface normal becomes
        ' its Y direction. The section plane therefore contains the surface normal, and its own
        ' normal is perpendicular to both.
        Section3PlaneWriter.SetPlane(Me, New Plane(segmentPoint1, UnitVectorProvider.GetVector(), normal))
        ' Section 4 is found at segmentPoint2. surfaceU and surfaceV are overwritten here before
        ' the next normal is read.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), segmentPoint2, surfaceU, surfaceV)
        ' From section 4 onward the normal is unitized before the flip test; the section 3
        ' normal at 80 is used as returned.
        normal = VectorUnitizer.Unitize(VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), surfaceU, surfaceV))
        If VectorAngleCalculator.Calculate(normal, NullVectorSource.GetVector()) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(normal)
        ' Section 4's plane is written through Section4PlaneWriter, while the depth shift,
        ' projection, guide point and curve build read it back through PlaneProvider.
        Section4PlaneWriter.SetPlane(Me, New Plane(segmentPoint2, UnitVectorProvider.GetVector(), normal))
        ' Section 5 is placed at segmentPoint3, the last of the three front-segment points.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), segmentPoint3, surfaceU, surfaceV)
        normal = VectorUnitizer.Unitize(VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), surfaceU, surfaceV))
        If VectorAngleCalculator.Calculate(normal, NullVectorSource.GetVector()) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(normal)
        Section5PlaneWriter.SetPlane(Me, New Plane(segmentPoint3, UnitVectorProvider.GetVector(), normal))
        ' Section 6 is placed at endHit itself, with the surface normal found at that point.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), endHit, surfaceU, surfaceV)
        normal = VectorUnitizer.Unitize(VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), surfaceU, surfaceV))
        If VectorAngleCalculator.Calculate(normal, NullVectorSource.GetVector()) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(normal)
        Section6PlaneWriter.SetPlane(Me, New Plane(endHit, UnitVectorProvider.GetVector(), normal))
        ' Section 7 is placed at startHit. Its plane is written here even on the inner side, where
        ' no curve is built for it.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), startHit, surfaceU, surfaceV)
        normal = VectorUnitizer.Unitize(VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), surfaceU, surfaceV))
        If VectorAngleCalculator.Calculate(normal, NullVectorSource.GetVector()) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(normal)
        Section7PlaneWriter.SetPlane(Me, New Plane(startHit, UnitVectorProvider.GetVector(), normal))
        ' Section 8 uses rearPoint. On the inner side its plane is rebuilt later around its own
        ' normal, before its curve is built.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), rearPoint, surfaceU, surfaceV)
        normal = VectorUnitizer.Unitize(VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), surfaceU, surfaceV))
        If VectorAngleCalculator.Calculate(normal, NullVectorSource.GetVector()) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(normal)
        Section8PlaneWriter.SetPlane(Me, New Plane(rearPoint, UnitVectorProvider.GetVector(), normal))

        ' flatPoint1 and flatPoint2 are copies of offsetPoint and baseHit that keep their original
        ' middle coordinate, unlike flatPoint3 to flatPoint8. Sections 1 and 2 also get no depth
        ' shift.
        Dim flatPoint1 As New Point3d(offsetPoint)
        Dim flatPoint2 As New Point3d(baseHit)
        ' Each section point is moved by minus its depth along the X axis of its own section
        ' plane. The planes written at 76 to 102 must exist before this. Section 4 reads its
        ' plane through PlaneProvider.
        Dim offsetVector As Vector3d = VectorScaler3.Scale(-Section3DepthReader.GetValue(Me), PlaneAxisGetter.GetAxis(Section3PlaneReader.GetPlane(Me)))
        ' For example, a Section3Depth of 2 with a unit axis moves flatPoint3 two units against
        ' that axis, and a depth of 0 leaves it in place. offsetVector is reassigned for each
        ' section, so the shifts do not add up.
        Dim shiftedPoint3 As Point3d = MidpointCalculator.Add(flatPoint3, offsetVector)
        ' Section 4's depth shift reads the plane through PlaneProvider, the same source its
        ' projection line, guide point and curve build use.
        offsetVector = VectorScaler3.Scale(-Section4DepthReader.GetValue(Me), PlaneAxisGetter.GetAxis(PlaneProvider.GetPlane(Me)))
        Dim shiftedPoint4 As Point3d = MidpointCalculator.Add(flatPoint4, offsetVector)
        ' Sections 5 to 8 read their planes before any inner-side rebuild, so their depth shifts
        ' follow the original surface-normal planes.
        offsetVector = VectorScaler3.Scale(-Section5DepthReader.GetValue(Me), PlaneAxisGetter.GetAxis(Section5PlaneReader.GetPlane(Me)))
        Dim shiftedPoint5 As Point3d = MidpointCalculator.Add(flatPoint5, offsetVector)
        offsetVector = VectorScaler3.Scale(-Section6DepthReader.GetValue(Me), PlaneAxisGetter.GetAxis(Section6PlaneReader.GetPlane(Me)))
        Dim shiftedPoint6 As Point3d = MidpointCalculator.Add(flatPoint6, offsetVector)
        offsetVector = VectorScaler3.Scale(-Section7DepthReader.GetValue(Me), PlaneAxisGetter.GetAxis(Section7PlaneReader.GetPlane(Me)))
        Dim shiftedPoint7 As Point3d = MidpointCalculator.Add(flatPoint7, offsetVector)
        offsetVector = VectorScaler3.Scale(-Section8DepthReader.GetValue(Me), PlaneAxisGetter.GetAxis(Section8PlaneReader.GetPlane(Me)))
        Dim shiftedPoint8 As Point3d = MidpointCalculator.Add(flatPoint8, offsetVector)

        ' Each projection builds a line from the flat or shifted point along its section plane
        ' normal, extends it, and intersects it with the last's Brep. The first returned hit
        ' is kept, which need not be the nearest one. At least one hit is assumed, because
        ' hitPoints is indexed without a check.
        Dim projectionLine As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(flatPoint1, NormalCalc.GetNormal(Section1PlaneReader.GetPlane(Me)), NumericConstants.GetDouble(0)))
        ' The extension lengthens the projection line by a constant, at the end chosen by the cast
        ' constant and in the cast style, before the line is intersected with the last's brep.
        projectionLine = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(projectionLine, CType(NumericConstants.GetInt(2), CurveEnd), NumericConstants.GetDouble(0), CType(NumericConstants.GetInt(0), CurveExtensionStyle)))
        ' The intersection fills hitPoints ByRef and passes Nothing for the overlap output, so
        ' only point hits come back. The same tolerance constant is used for every projection.
        CurveSplitter4.Intersect(projectionLine, BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), NumericConstants.GetDouble(16), Nothing, hitPoints)
        Dim surfacePoint1 As Point3d = hitPoints(NumericConstants.GetInt(0))
        ' Section 2's normal is read through ContextProvider.GetPlane, although its plane was
        ' written through Section2PlaneWriter. The guide point and the curve build for section 2
        ' read it the same way.
        projectionLine = CurveConverter2.ToNurbsCurve(New Line(flatPoint2, NormalCalc.GetNormal(ContextProvider.GetPlane(Me)), NumericConstants.GetDouble(0)))
        projectionLine = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(projectionLine, CType(NumericConstants.GetInt(2), CurveEnd), NumericConstants.GetDouble(0), CType(NumericConstants.GetInt(0), CurveExtensionStyle)))
        CurveSplitter4.Intersect(projectionLine, BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), NumericConstants.GetDouble(16), Nothing, hitPoints)
        Dim surfacePoint2 As Point3d = hitPoints(NumericConstants.GetInt(0))
        ' Sections 3 to 8 start from the depth-shifted points rather than the flat ones, so each
        ' surface point moves with its section's depth.
        projectionLine = CurveConverter2.ToNurbsCurve(New Line(shiftedPoint3, NormalCalc.GetNormal(Section3PlaneReader.GetPlane(Me)), NumericConstants.GetDouble(0)))
        projectionLine = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(projectionLine, CType(NumericConstants.GetInt(2), CurveEnd), NumericConstants.GetDouble(0), CType(NumericConstants.GetInt(0), CurveExtensionStyle)))
        CurveSplitter4.Intersect(projectionLine, BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), NumericConstants.GetDouble(16), Nothing, hitPoints)
        Dim surfacePoint3 As Point3d = hitPoints(NumericConstants.GetInt(0))
        ' As in the depth shift, section 4's projection reads its plane through PlaneProvider.
        projectionLine = CurveConverter2.ToNurbsCurve(New Line(shiftedPoint4, NormalCalc.GetNormal(PlaneProvider.GetPlane(Me)), NumericConstants.GetDouble(0)))
        projectionLine = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(projectionLine, CType(NumericConstants.GetInt(2), CurveEnd), NumericConstants.GetDouble(0), CType(NumericConstants.GetInt(0), CurveExtensionStyle)))
        CurveSplitter4.Intersect(projectionLine, BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), NumericConstants.GetDouble(16), Nothing, hitPoints)
        Dim surfacePoint4 As Point3d = hitPoints(NumericConstants.GetInt(0))
        projectionLine = CurveConverter2.ToNurbsCurve(New Line(shiftedPoint5, NormalCalc.GetNormal(Section5PlaneReader.GetPlane(Me)), NumericConstants.GetDouble(0)))
        projectionLine = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(projectionLine, CType(NumericConstants.GetInt(2), CurveEnd), NumericConstants.GetDouble(0), CType(NumericConstants.GetInt(0), CurveExtensionStyle)))
        CurveSplitter4.Intersect(projectionLine, BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), NumericConstants.GetDouble(16), Nothing, hitPoints)
        Dim surfacePoint5 As Point3d = hitPoints(NumericConstants.GetInt(0))
        ' Sections 6 to 8 are projected here, before the inner-side rebuilds. Their surface points
        ' come from the original surface-normal planes even when their curves are later built on
        ' rotated ones.
        projectionLine = CurveConverter2.ToNurbsCurve(New Line(shiftedPoint6, NormalCalc.GetNormal(Section6PlaneReader.GetPlane(Me)), NumericConstants.GetDouble(0)))
        projectionLine = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(projectionLine, CType(NumericConstants.GetInt(2), CurveEnd), NumericConstants.GetDouble(0), CType(NumericConstants.GetInt(0), CurveExtensionStyle)))
        CurveSplitter4.Intersect(projectionLine, BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), NumericConstants.GetDouble(16), Nothing, hitPoints)
        Dim surfacePoint6 As Point3d = hitPoints(NumericConstants.GetInt(0))
        projectionLine = CurveConverter2.ToNurbsCurve(New Line(shiftedPoint7, NormalCalc.GetNormal(Section7PlaneReader.GetPlane(Me)), NumericConstants.GetDouble(0)))
        projectionLine = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(projectionLine, CType(NumericConstants.GetInt(2), CurveEnd), NumericConstants.GetDouble(0), CType(NumericConstants.GetInt(0), CurveExtensionStyle)))
        CurveSplitter4.Intersect(projectionLine, BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), NumericConstants.GetDouble(16), Nothing, hitPoints)
        Dim surfacePoint7 As Point3d = hitPoints(NumericConstants.GetInt(0))
        ' surfacePoint8 is the last projected point. It later anchors the edge curve and marks
        ' where the outline is cut back before the edge curve is joined.
        projectionLine = CurveConverter2.ToNurbsCurve(New Line(shiftedPoint8, NormalCalc.GetNormal(Section8PlaneReader.GetPlane(Me)), NumericConstants.GetDouble(0)))
        projectionLine = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(projectionLine, CType(NumericConstants.GetInt(2), CurveEnd), NumericConstants.GetDouble(0), CType(NumericConstants.GetInt(0), CurveExtensionStyle)))
        CurveSplitter4.Intersect(projectionLine, BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), NumericConstants.GetDouble(16), Nothing, hitPoints)
        Dim surfacePoint8 As Point3d = hitPoints(NumericConstants.GetInt(0))

        ' The cut plane passes through three points of the owner curve: its start, a point at
        ' a fraction of its length, and its end. The three points must not be collinear, or
        ' the plane is undefined.
        Dim cutPlane As New Plane(PointReader.GetStart(CurveOwnerLookup.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), CurveParameterPoint.PointAtLength(CurveOwnerLookup.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), CurveLengthCalculator.GetLength(CurveOwnerLookup.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))) / NumericConstants.GetDouble(1)), AnchorPointReader.GetEnd(CurveOwnerLookup.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))))
        ' The cut is taken on LastBoundaryBrep, the parameter, not on the last's own brep that the
        ' projections used.
        BrepCurveIntersector.Intersect(LastBoundaryBrep, cutPlane, NumericConstants.GetDouble(16), sectionCurves, Nothing)
        ' Joining before the scan means each candidate is a joined curve, and the start point
        ' tested is the joined curve's start.
        sectionCurves = CurveArrayJoiner.Join(sectionCurves)
        ' minX starts at the GetDouble(20) constant, so a curve is chosen only when its start X
        ' lies below that value.
        Dim minX As Double = NumericConstants.GetDouble(20)
        ' The loop walks sectionCurves from index GetInt(0) with stride GetInt(2), and compares
        ' each visited curve by the X of its start point.
        For index As Integer = NumericConstants.GetInt(0) To sectionCurves.Length - 1 Step NumericConstants.GetInt(2)
            Dim sectionCurve As Curve = sectionCurves(index)
            ' The comparison is strict, so among curves with equal start X the first one visited
            ' is kept.
            If PointXReader2.GetValue(PointReader.GetStart(sectionCurve)) < minX Then
                minX = PointXReader2.GetValue(PointReader.GetStart(sectionCurve))
                ' A curve is converted to NURBS when it becomes the current minimum. A later curve
                ' with a lower start X replaces it.
                lowestCurve = CurveConverter4.ToNurbsCurve(sectionCurve)
            End If
        Next

        ' The heel height plane is the owner curve's start moved along surfaceNormal by
        ' StartOffset plus StartHeight. Its crossing with lowestCurve becomes the heel point.
        ' Only a Nothing result is checked; an empty hit list is not.
        Dim startShift As Vector3d = VectorScaler3.Scale(StartOffsetReader.GetValue(Me) + StartHeightReader.GetValue(Me), surfaceNormal)
        ' The heel height plane's origin starts at the owner curve's start point, the same point
        ' where surfaceNormal was read at the top of the method.
        Dim shiftOrigin As Point3d = MidpointCalculator.Add(PointReader.GetStart(CurveOwnerLookup.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), startShift)
        Dim shiftPlane As New Plane(shiftOrigin, surfaceNormal)
        ' lowestCurve, not the source curve, is cut by this plane, so the heel point lies on the
        ' boundary brep section chosen by the scan.
        Dim planeHits As CurveIntersections = CurvePlaneIntersector.Intersect(lowestCurve, shiftPlane, NumericConstants.GetDouble(16))
        ' A missing intersection returns the shared failure result. By then GuideCurve, BasePoint,
        ' AxisCurve and all eight section planes on Me are already updated.
        If planeHits Is Nothing Then Return NumericConstants.GetInt(0) <> 0
        ' Only the first intersection event is kept, even when the plane crosses lowestCurve more
        ' than once.
        Dim heelPoint As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(planeHits, NumericConstants.GetInt(0)))
        ' The If(...,1,0) form turns the thickness test into an Integer that is compared with a
        ' constant. The toe shift uses the same test, so heel and toe are shifted under the same
        ' condition.
        If If(ShellThicknessReader.GetValue(Me) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0) Then
            ' The heel point moves along the last's axis direction, while the toe point (192)
            ' moves along the start tangent of the source curve. The two thickness shifts are
            ' therefore not parallel.
            Dim thicknessShift As Vector3d = VectorScaler3.Scale(ShellThicknessReader.GetValue(Me), CurveTangentProvider.GetDirection(LastAxisReader.GetCurve(currentLast)))
            ' The shift is added before any SubD pull, so on SubD lasts the shifted point is what
            ' gets pulled onto the SubD.
            heelPoint = MidpointCalculator.Add(heelPoint, thicknessShift)
        End If
        ' For SubD lasts, the point is pulled onto the closest point of the SubD chosen by
        ' CurveClassifier: the primary one when the classifier is false, the secondary one
        ' otherwise. The same choice is made for the toe at 195 and for the trim at 865.
        If LastSubDFlag.GetValue(currentLast) Then
            If If(CurveClassifier.GetValue(currentLast), 1, 0) = NumericConstants.GetInt(0) Then
                ' The SubD is converted to a Brep for each pull, and the closest point on that
                ' Brep replaces heelPoint.
                heelPoint = BrepClosestPointFinder.ClosestPoint(SubDBrepConverter.ToBrep(PrimarySubDReader.GetSubD(currentLast)), heelPoint)
            Else
                heelPoint = BrepClosestPointFinder.ClosestPoint(SubDBrepConverter.ToBrep(SecondarySubDReader.GetSubD(currentLast)), heelPoint)
            End If
        End If

        ' The toe height plane starts from the start point of the last's toe curve and uses the
        ' surface normal there. It mirrors the heel steps, with EndOffset and EndHeight.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), PointReader.GetStart(LastToeCurveReader.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), surfaceU, surfaceV)
        ' endNormal is read at the UV just found for the toe curve start, so this line must follow
        ' the closest-point call above it.
        Dim endNormal As Vector3d = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), NumericConstants.GetInt(0)), surfaceU, surfaceV)
        ' The flip rule is the same as for surfaceNormal, with the two vectors passed in the other
        ' order.
        If VectorAngleCalculator.Calculate(NullVectorSource.GetVector(), endNormal) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(endNormal)
        ' For example, EndOffset 3 and EndHeight 2 move the plane origin 5 units along endNormal.
        ' endNormal is not unitized here, so the distance is 5 only when the returned normal has
        ' unit length.
        Dim endShift As Vector3d = VectorScaler3.Scale(EndOffsetReader.GetValue(Me) + EndHeightReader.GetValue(Me), endNormal)
        shiftOrigin = MidpointCalculator.Add(PointReader.GetStart(LastToeCurveReader.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), endShift)
        shiftPlane = New Plane(shiftOrigin, endNormal)
        ' The toe plane cuts the last's profile curve, not lowestCurve, so the heel and toe points
        ' come from different curves.
        planeHits = CurvePlaneIntersector.Intersect(LastProfileReader.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), shiftPlane, NumericConstants.GetDouble(16))
        ' This failure returns before any section curve is built, so the section curves on Me keep
        ' their earlier values.
        If planeHits Is Nothing Then Return NumericConstants.GetInt(0) <> 0
        ' The first intersection event becomes the toe point. Only a Nothing result was tested
        ' above, not an empty event list.
        Dim toePoint As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(planeHits, NumericConstants.GetInt(0)))
        If If(ShellThicknessReader.GetValue(Me) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0) Then
            ' The toe thickness vector is scaled from the start tangent of the source curve. For a
            ' shell thickness of 2, the toe moves 2 units along that tangent if it has unit
            ' length.
            Dim toeThicknessShift As Vector3d = VectorScaler3.Scale(ShellThicknessReader.GetValue(Me), CurveStartTangentReader.GetTangent(CurveSourceFinder.GetCurve(currentLast)))
            toePoint = PointOffsetter.Offset(toePoint, toeThicknessShift)
        End If
        ' The toe gets the same SubD pull as the heel, choosing the primary or secondary SubD
        ' through CurveClassifier.
        If LastSubDFlag.GetValue(currentLast) Then
            If If(CurveClassifier.GetValue(currentLast), 1, 0) = NumericConstants.GetInt(0) Then
                toePoint = BrepClosestPointFinder.ClosestPoint(SubDBrepConverter.ToBrep(PrimarySubDReader.GetSubD(currentLast)), toePoint)
            Else
                toePoint = BrepClosestPointFinder.ClosestPoint(SubDBrepConverter.ToBrep(SecondarySubDReader.GetSubD(currentLast)), toePoint)
            End If
        End If

        Dim profileCutPoint As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveSourceFinder.GetCurve(currentLast), LastCutPlaneReader.GetPlane(currentLast), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        ' guidePoint1 to guidePoint5 are where the source curve crosses section planes 1 to 5.
        ' Each one ends a trim whose length places that section on the height profile.
        Dim guidePoint1 As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveSourceFinder.GetCurve(currentLast), Section1PlaneReader.GetPlane(Me), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        ' Section 2's plane is read through ContextProvider here as well.
        Dim guidePoint2 As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveSourceFinder.GetCurve(currentLast), ContextProvider.GetPlane(Me), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        Dim guidePoint3 As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveSourceFinder.GetCurve(currentLast), Section3PlaneReader.GetPlane(Me), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        ' Section 4's plane is read through PlaneProvider, as in its depth shift and projection.
        Dim guidePoint4 As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveSourceFinder.GetCurve(currentLast), PlaneProvider.GetPlane(Me), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        Dim guidePoint5 As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveSourceFinder.GetCurve(currentLast), Section5PlaneReader.GetPlane(Me), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        ' Only some slots of profilePoints are set; the rest stay at their default Point3d
        ' value.
        Dim profilePoints(NumericConstants.GetInt(4) - 1) As Point3d
        ' profilePoints is sized by a constant, and only the slots at GetInt(0) and GetInt(2) are
        ' filled here.
        profilePoints(NumericConstants.GetInt(0)) = New Point3d(NumericConstants.GetDouble(13), StartHeightReader.GetValue(Me), NumericConstants.GetDouble(13))
        ' The second point's X is CenterOffset, the same length that placed BasePoint on the guide
        ' curve, and its Y is the ProfileSource value.
        profilePoints(NumericConstants.GetInt(2)) = New Point3d(CenterOffsetReader.GetValue(Me), ProfileSource.GetValue(Me), NumericConstants.GetDouble(13))
        ' This curve is a 2D height profile in the XY plane. X is arc length along the source
        ' curve, and Y is a height running from StartHeight at the first point to the
        ' ProfileSource value at CenterOffset. Sections 1 to 5 read their heights from it.
        Dim profileCurve As Curve = CurveInterpolator.Interpolate(profilePoints, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(0), CurveKnotStyle), DefaultPlaneFactory.GetVector(), DefaultPlaneFactory.GetVector())
        ' startParam is fixed at the source curve start for all five lengths below. Each
        ' length runs from that start to the section's guide point.
        CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(currentLast), PointReader.GetStart(CurveSourceFinder.GetCurve(currentLast)), startParam)
        ' endParam moves to each guide point in turn while startParam stays at the curve start, so
        ' each trim runs from the start up to that section.
        CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(currentLast), guidePoint1, endParam)
        ' For example, if guidePoint1 sits 40 units along the source curve, length1 is 40 and the
        ' vertical measure line stands at x = 40 on the profile.
        Dim length1 As Double = CurveLengthCalculator.GetLength(CurveTrimmer.Trim(CurveSourceFinder.GetCurve(currentLast), startParam, endParam))
        ' A vertical line at x equal to the arc length is crossed with the profile, and the Y
        ' of the first crossing is the section height. A length outside the profile's X span
        ' gives no crossing.
        Dim measureLine1 As New Line(New Point3d(length1, NumericConstants.GetDouble(43), NumericConstants.GetDouble(13)), New Point3d(length1, NumericConstants.GetDouble(29), NumericConstants.GetDouble(13)))
        ' height1 is the Y of the first crossing between the measure line and profileCurve, found
        ' with the same tolerance for both curves. When they do not cross, there is no first item
        ' to read.
        Dim height1 As Double = PointYReader2.GetValue(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(measureLine1), profileCurve, NumericConstants.GetDouble(16), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0))))
        ' Sections 2 to 5 repeat the same trim, measure line and crossing steps, each with its own
        ' guide point.
        CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(currentLast), guidePoint2, endParam)
        Dim length2 As Double = CurveLengthCalculator.GetLength(CurveTrimmer.Trim(CurveSourceFinder.GetCurve(currentLast), startParam, endParam))
        Dim measureLine2 As New Line(New Point3d(length2, NumericConstants.GetDouble(43), NumericConstants.GetDouble(13)), New Point3d(length2, NumericConstants.GetDouble(29), NumericConstants.GetDouble(13)))
        Dim height2 As Double = PointYReader2.GetValue(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(measureLine2), profileCurve, NumericConstants.GetDouble(16), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0))))
        CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(currentLast), guidePoint3, endParam)
        Dim length3 As Double = CurveLengthCalculator.GetLength(CurveTrimmer.Trim(CurveSourceFinder.GetCurve(currentLast), startParam, endParam))
        Dim measureLine3 As New Line(New Point3d(length3, NumericConstants.GetDouble(43), NumericConstants.GetDouble(13)), New Point3d(length3, NumericConstants.GetDouble(29), NumericConstants.GetDouble(13)))
        ' Section 3's height depends on where guidePoint3 lands along the source curve. That guide
        ' point comes from section 3's plane, which the depth shift does not change.
        Dim height3 As Double = PointYReader2.GetValue(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(measureLine3), profileCurve, NumericConstants.GetDouble(16), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0))))
        CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(currentLast), guidePoint4, endParam)
        Dim length4 As Double = CurveLengthCalculator.GetLength(CurveTrimmer.Trim(CurveSourceFinder.GetCurve(currentLast), startParam, endParam))
        Dim measureLine4 As New Line(New Point3d(length4, NumericConstants.GetDouble(43), NumericConstants.GetDouble(13)), New Point3d(length4, NumericConstants.GetDouble(29), NumericConstants.GetDouble(13)))
        Dim height4 As Double = PointYReader2.GetValue(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(measureLine4), profileCurve, NumericConstants.GetDouble(16), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0))))
        CurveParameterFinder.ClosestPoint(CurveSourceFinder.GetCurve(currentLast), guidePoint5, endParam)
        Dim length5 As Double = CurveLengthCalculator.GetLength(CurveTrimmer.Trim(CurveSourceFinder.GetCurve(currentLast), startParam, endParam))
        Dim measureLine5 As New Line(New Point3d(length5, NumericConstants.GetDouble(43), NumericConstants.GetDouble(13)), New Point3d(length5, NumericConstants.GetDouble(29), NumericConstants.GetDouble(13)))
        ' height5 is the last measured profile height. Sections 6 to 8 do not use measured
        ' heights.
        Dim height5 As Double = PointYReader2.GetValue(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(measureLine5), profileCurve, NumericConstants.GetDouble(16), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0))))

        ' shellBrep is passed to every section build and every morph application below.
        Dim shellBrep As Brep
        ' With a thickness equal to GetDouble(13), the boundary Brep is duplicated unchanged.
        ' Otherwise the shell is quad-remeshed, turned into a SubD, offset by the thickness,
        ' and stored on the last.
        If ShellThicknessReader.GetValue(Me) = NumericConstants.GetDouble(13) Then
            ' In this branch the shell is built from LastBoundaryBrep. The other branch starts
            ' from the shell stored on the last.
            shellBrep = CType(ShellHolder013.Duplicate(LastBoundaryBrep), Brep)
        Else
            ' The Else branch starts from the shell stored on the last, read through
            ' SingletonHolder49, not from LastBoundaryBrep. That stored shell is what gets
            ' remeshed.
            shellBrep = SingletonHolder49.GetValue(currentLast)
            If If(ShellThicknessReader.GetValue(Me) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0) Then
                Dim remeshParameters As New QuadRemeshParameters()
                ' The adaptive flag and the next setting come from constant expressions, and the
                ' target value comes from the last, so remesh density follows RemeshTargetReader.
                RemeshAdaptiveSetter.SetValue(remeshParameters, NumericConstants.GetInt(0) <> 0)
                ShellHolder011.SetValue(remeshParameters, NumericConstants.GetInt(2))
                RemeshTargetSetter.SetValue(remeshParameters, RemeshTargetReader.GetValue(currentLast))
                ' The remesh input is the value SingletonHolder49 returned before the write below.
                ' If SingletonHolder48 and SingletonHolder49 share storage, a later call starts
                ' from the shell this call stores.
                Dim remeshed As Mesh = QuadRemesher.Remesh(shellBrep, remeshParameters)
                Dim creationOptions As New SubDCreationOptions()
                ' One flag and the interior-crease and convex-corner options are set from cast
                ' constants before the SubD is built from the remeshed mesh.
                SubDOptionSetter.SetValue(creationOptions, NumericConstants.GetInt(2) <> 0)
                InteriorCreaseSetter.SetValue(creationOptions, CType(NumericConstants.GetInt(4), SubDCreationOptions.InteriorCreaseOption))
                ConvexCornerSetter.SetValue(creationOptions, CType(NumericConstants.GetInt(4), SubDCreationOptions.ConvexCornerOption))
                ' shellSubD is the reference for both bounding-box comparisons below, and each
                ' redo offsets from it.
                Dim shellSubD As SubD = SubDFromMeshFactory.Create(remeshed, creationOptions)
                ' The first offset uses the signed thickness. The bounding-box test that follows
                ' decides whether to redo it with the opposite sign.
                Dim offsetSubD As SubD = SubDOffsetter.Offset(shellSubD, ShellThicknessReader.GetValue(Me), NumericConstants.GetInt(0) <> 0)
                ' The bounding-box corner X is used to tell which way the offset moved. A
                ' positive thickness that pushed the corner up, or a negative one that pushed
                ' it down, is redone with the sign flipped. This is the same rule as at 875,
                ' but this call passes a different Boolean third argument.
                If PointXReader2.GetValue(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(offsetSubD, NumericConstants.GetInt(2) <> 0))) > PointXReader2.GetValue(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(shellSubD, NumericConstants.GetInt(2) <> 0))) And ShellThicknessReader.GetValue(Me) > NumericConstants.GetDouble(13) Then
                    ' The redo starts from shellSubD, not from the first offsetSubD, so the stored
                    ' result carries one offset only.
                    offsetSubD = SubDOffsetter.Offset(shellSubD, -ShellThicknessReader.GetValue(Me), NumericConstants.GetInt(0) <> 0)
                ElseIf PointXReader2.GetValue(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(offsetSubD, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetValue(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(shellSubD, NumericConstants.GetInt(2) <> 0))) And ShellThicknessReader.GetValue(Me) < NumericConstants.GetDouble(13) Then
                    ' This rule mirrors the first one for a negative thickness. If the corner X
                    ' does not change, neither rule fires and the first offset is kept.
                    offsetSubD = SubDOffsetter.Offset(shellSubD, -ShellThicknessReader.GetValue(Me), NumericConstants.GetInt(0) <> 0)
                End If
                ' The offset shell is stored on the last through SingletonHolder48 and read
                ' back through SingletonHolder49. shellBrep therefore holds whatever the
                ' holder returns after the write, not the local conversion.
                SingletonHolder48.SetValue(currentLast, SubDBrepConverter.ToBrep(offsetSubD))
                shellBrep = SingletonHolder49.GetValue(currentLast)
            End If
        End If

        ' Both morphs are always passed to SectionCurveBuilder. When a twist equals
        ' GetDouble(13), its morph keeps default settings.
        Dim heelMorph As New TwistSpaceMorph()
        ' The heel morph is set up only when HeelTwist passes the Integer-match test. Otherwise it
        ' stays a default TwistSpaceMorph, and it is still passed to every section build.
        If If(HeelTwistReader.GetValue(Me) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0) Then
            Dim morphStart As Point3d
            Dim morphEnd As Point3d
            ' The sign of HeelTwist picks the anchor: a positive twist uses the last's heel point,
            ' and any other twist uses the last's inner point.
            If HeelTwistReader.GetValue(Me) > NumericConstants.GetDouble(13) Then
                ' morphEnd's X is the anchor X minus (SingletonHolder486 − CenterOffset), and
                ' morphStart moves further back by SingletonHolder468 × HeelTwistLength over a
                ' constant. For example, anchor X 10, holder 486 at 50 and CenterOffset 30 put
                ' morphEnd at X −10; if the scaled twist length comes to 4, morphStart is at X
                ' −14.
                morphStart = New Point3d(PointXReader2.GetValue(LastHeelPointReader.GetPoint(currentLast)) - (SingletonHolder486.GetValue(currentLast) - CenterOffsetReader.GetValue(Me)) - SingletonHolder468.GetValue(currentLast) * HeelTwistLengthReader.GetValue(Me) / NumericConstants.GetDouble(0), PointYReader2.GetValue(LastHeelPointReader.GetPoint(currentLast)), CoordinateZ.GetValue(LastHeelPointReader.GetPoint(currentLast)))
                ' Both axis ends keep the anchor's Y and Z, so the twist axis is parallel to the
                ' world X axis.
                morphEnd = New Point3d(PointXReader2.GetValue(LastHeelPointReader.GetPoint(currentLast)) - (SingletonHolder486.GetValue(currentLast) - CenterOffsetReader.GetValue(Me)), PointYReader2.GetValue(LastHeelPointReader.GetPoint(currentLast)), CoordinateZ.GetValue(LastHeelPointReader.GetPoint(currentLast)))
            Else
                ' The inner-point case uses the same formulas with LastInnerPoint as the anchor.
                ' The two cases differ only in that anchor.
                morphStart = New Point3d(PointXReader2.GetValue(LastInnerPointReader.GetPoint(currentLast)) - (SingletonHolder486.GetValue(currentLast) - CenterOffsetReader.GetValue(Me)) - SingletonHolder468.GetValue(currentLast) * HeelTwistLengthReader.GetValue(Me) / NumericConstants.GetDouble(0), PointYReader2.GetValue(LastInnerPointReader.GetPoint(currentLast)), CoordinateZ.GetValue(LastInnerPointReader.GetPoint(currentLast)))
                morphEnd = New Point3d(PointXReader2.GetValue(LastInnerPointReader.GetPoint(currentLast)) - (SingletonHolder486.GetValue(currentLast) - CenterOffsetReader.GetValue(Me)), PointYReader2.GetValue(LastInnerPointReader.GetPoint(currentLast)), CoordinateZ.GetValue(LastInnerPointReader.GetPoint(currentLast)))
            End If
            ' The axis runs from morphStart to morphEnd, so its direction follows the order of the
            ' two X values computed above.
            MorphAxisSetter.SetAxis(heelMorph, New Line(morphStart, morphEnd))
            ' The heel, toe and later twist morphs all get the structure and infinite flags from
            ' the same constant expression and the tolerance from GetDouble(14).
            MorphStructureSetter.SetValue(heelMorph, NumericConstants.GetInt(0) <> 0)
            MorphInfiniteSetter.SetValue(heelMorph, NumericConstants.GetInt(0) <> 0)
            MorphToleranceSetter.SetValue(heelMorph, NumericConstants.GetDouble(14))
            ' The heel angle is the negated twist, while the toe angle (294) uses the twist as
            ' given.
            MorphAngleSetter.SetValue(heelMorph, -HeelTwistReader.GetValue(Me))
        End If

        Dim toeMorph As New TwistSpaceMorph()
        ' The toe morph uses the same gate pattern with ToeTwist. When it does not fire, a default
        ' morph is still passed to the builds.
        If If(ToeTwistReader.GetValue(Me) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0) Then
            ' The direction is built from the end and start points of the axis curve and unitized
            ' in place, so only its direction matters to the shifts below.
            Dim axisVector As Vector3d = CurveFactory2.Direction(AnchorPointReader.GetEnd(LastAxisReader.GetCurve(currentLast)), PointReader.GetStart(LastAxisReader.GetCurve(currentLast)))
            VectorZeroTest.Unitize(axisVector)
            Dim toeMorphStart As Point3d = PointReader.GetStart(LastAxisReader.GetCurve(currentLast))
            ' The toe axis starts at the last axis start, shifted by SingletonHolder468 times
            ' ToeTwistLength over a constant. It ends at the same start shifted by
            ' SingletonHolder468 times a fixed factor, both along the unitized axis direction.
            Dim shift As Transform = TransformFactory.Translation(VectorScaler3.Scale(SingletonHolder468.GetValue(currentLast) * ToeTwistLengthReader.GetValue(Me) / NumericConstants.GetDouble(0), axisVector))
            ' The start point is translated by the scaled axis vector. Because axisVector has unit
            ' length, it moves SingletonHolder468 × ToeTwistLength over the constant.
            PointNudger.Transform(toeMorphStart, shift)
            Dim toeMorphEnd As Point3d = PointReader.GetStart(LastAxisReader.GetCurve(currentLast))
            ' The end point uses a fixed factor instead of ToeTwistLength, so changing
            ' ToeTwistLength moves only the start of the toe axis.
            shift = TransformFactory.Translation(VectorScaler3.Scale(SingletonHolder468.GetValue(currentLast) * NumericConstants.GetDouble(33), VectorUnitizer.Unitize(axisVector)))
            PointNudger.Transform(toeMorphEnd, shift)
            ' Both toe axis ends start from the start point of the last's axis curve, so the axis
            ' lies along that curve's end-to-start direction.
            MorphAxisSetter.SetAxis(toeMorph, New Line(toeMorphStart, toeMorphEnd))
            MorphStructureSetter.SetValue(toeMorph, NumericConstants.GetInt(0) <> 0)
            MorphInfiniteSetter.SetValue(toeMorph, NumericConstants.GetInt(0) <> 0)
            MorphToleranceSetter.SetValue(toeMorph, NumericConstants.GetDouble(14))
            MorphAngleSetter.SetValue(toeMorph, ToeTwistReader.GetValue(Me))
        End If

        ' weight is a scratch copy. Each section reads its own weight into it before building, so
        ' no value carries over from one section to the next.
        Dim weight As Double = Section1WeightReader.GetValue(Me)
        ' The weight read before Build is written back after it. If Build takes the weight
        ' ByRef, the adjusted value is what gets stored. The curve is stored before the
        ' Nothing test, so a failed section leaves Nothing in its slot. Earlier sections stay
        ' updated.
        Dim builtCurve As NurbsCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint1, Section1ValueA.GetValue(Me), Section1ValueB.GetValue(Me), Section1ValueC.GetValue(Me), Section1ValueD.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section1BlendA.GetValue(Me), Section1BlendB.GetValue(Me), Section1BlendC.GetValue(Me), Section1BlendD.GetValue(Me), Section1PlaneReader.GetPlane(Me), shellBrep, height1, heelMorph, toeMorph)
        ' The weight goes back to Section1WeightWriter before the curve is stored.
        Section1WeightWriter.SetValue(Me, weight)
        Section1CurveWriter.SetCurve(Me, builtCurve)
        ' A missing section curve prints a message and returns the shared failure result.
        ' Everything written on Me up to this point is kept.
        If Section1CurveReader.GetCurve(Me) Is Nothing Then
            ' When section 1 fails, the method stops before section 2 is tried. Any offset shell
            ' already written to the last through SingletonHolder48 stays there.
            ConsoleOutput.WriteLine(StringTable.GetString(48743))
            Return NumericConstants.GetInt(0) <> 0
        End If

        ' Section 2 uses surfacePoint2, the plane from ContextProvider and height2. Its four
        ' middle slots are constants, as for section 1.
        weight = Section2WeightReader.GetValue(Me)
        builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint2, Section2ValueA.GetValue(Me), Section2ValueB.GetValue(Me), Section2ValueC.GetValue(Me), Section2ValueD.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section2BlendA.GetValue(Me), Section2BlendB.GetValue(Me), Section2BlendC.GetValue(Me), Section2BlendD.GetValue(Me), ContextProvider.GetPlane(Me), shellBrep, height2, heelMorph, toeMorph)
        Section2WeightWriter.SetValue(Me, weight)
        Section2CurveWriter.SetCurve(Me, builtCurve)
        ' The test reads the curve back through Section2CurveReader after it has been stored, so a
        ' Nothing result stays stored in the section 2 slot.
        If Section2CurveReader.GetCurve(Me) Is Nothing Then
            ConsoleOutput.WriteLine(StringTable.GetString(48624))
            Return NumericConstants.GetInt(0) <> 0
        End If

        ' Without ToeFlag, the builder gets four section values and the rest are constants.
        ' With it, ValueE and ValueF are passed as well. Sections 4 and 5 follow the same
        ' rule.
        If If(ToeFlagReader.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
            ' In this branch the builder gets the constant in the two slots that the other branch
            ' fills with ValueE and ValueF.
            weight = Section3WeightReader.GetValue(Me)
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint3, Section3ValueA.GetValue(Me), Section3ValueB.GetValue(Me), Section3ValueC.GetValue(Me), Section3ValueD.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section3BlendA.GetValue(Me), Section3BlendB.GetValue(Me), Section3BlendC.GetValue(Me), Section3BlendD.GetValue(Me), Section3PlaneReader.GetPlane(Me), shellBrep, height3, heelMorph, toeMorph)
            Section3WeightWriter.SetValue(Me, weight)
            Section3CurveWriter.SetCurve(Me, builtCurve)
        Else
            weight = Section3WeightReader.GetValue(Me)
            ' Only the value arguments differ from the other branch. Section 3's weight, blends,
            ' plane, shell, height and morphs are the same.
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint3, Section3ValueA.GetValue(Me), Section3ValueB.GetValue(Me), Section3ValueC.GetValue(Me), Section3ValueD.GetValue(Me), Section3ValueE.GetValue(Me), Section3ValueF.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section3BlendA.GetValue(Me), Section3BlendB.GetValue(Me), Section3BlendC.GetValue(Me), Section3BlendD.GetValue(Me), Section3PlaneReader.GetPlane(Me), shellBrep, height3, heelMorph, toeMorph)
            Section3WeightWriter.SetValue(Me, weight)
            Section3CurveWriter.SetCurve(Me, builtCurve)
        End If
        ' The failure test comes after both branches, so a Nothing curve from either form stops
        ' the method.
        If Section3CurveReader.GetCurve(Me) Is Nothing Then
            ConsoleOutput.WriteLine(StringTable.GetString(48271))
            Return NumericConstants.GetInt(0) <> 0
        End If

        If If(ToeFlagReader.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
            weight = Section4WeightReader.GetValue(Me)
            ' Section 4's build reads its plane through PlaneProvider, matching its projection and
            ' guide point.
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint4, Section4ValueA.GetValue(Me), Section4ValueB.GetValue(Me), Section4ValueC.GetValue(Me), Section4ValueD.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section4BlendA.GetValue(Me), Section4BlendB.GetValue(Me), Section4BlendC.GetValue(Me), Section4BlendD.GetValue(Me), PlaneProvider.GetPlane(Me), shellBrep, height4, heelMorph, toeMorph)
            Section4WeightWriter.SetValue(Me, weight)
            Section4CurveWriter.SetCurve(Me, builtCurve)
        Else
            weight = Section4WeightReader.GetValue(Me)
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint4, Section4ValueA.GetValue(Me), Section4ValueB.GetValue(Me), Section4ValueC.GetValue(Me), Section4ValueD.GetValue(Me), Section4ValueE.GetValue(Me), Section4ValueF.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section4BlendA.GetValue(Me), Section4BlendB.GetValue(Me), Section4BlendC.GetValue(Me), Section4BlendD.GetValue(Me), PlaneProvider.GetPlane(Me), shellBrep, height4, heelMorph, toeMorph)
            Section4WeightWriter.SetValue(Me, weight)
            Section4CurveWriter.SetCurve(Me, builtCurve)
        End If
        ' Section 4's result is checked through DocumentSource rather than a Section4 reader. The
        ' outline points and the heel twist also read section 4 through DocumentSource.
        If DocumentSource.GetCurve(Me) Is Nothing Then
            ConsoleOutput.WriteLine(StringTable.GetString(48361))
            Return NumericConstants.GetInt(0) <> 0
        End If

        ' On the inner side, section 5's plane is rebuilt before its curve. The X axis becomes
        ' normal × (frame vector rotated by the 519 angle divided by a constant), and the
        ' normal is kept. zAxis is reused here. basePlane is a structure already built from
        ' the earlier zAxis, so it does not change.
        If InnerSideFlag.GetValue(Me) Then
            ' rotatedVector is built from the three components of section 5's frame vector, read
            ' one at a time through the three classifiers.
            Dim rotatedVector As New Vector3d(VectorAxisClassifierA.GetValue(FrameVectorCalc.GetVector(Section5PlaneReader.GetPlane(Me))), VectorAxisClassifierB.GetValue(FrameVectorCalc.GetVector(Section5PlaneReader.GetPlane(Me))), VectorAxisClassifierC.GetValue(FrameVectorCalc.GetVector(Section5PlaneReader.GetPlane(Me))))
            ' Section 5's angle is the 519 angle divided by a constant, and the rotation axis is
            ' the NullVectorSource vector.
            VectorMath.Rotate(rotatedVector, -(NumericConstants.GetDouble(48) - SingletonHolder519.GetValue(currentLast)) / NumericConstants.GetDouble(1), NullVectorSource.GetVector())
            ' zAxis takes section 5's normal before the plane is rebuilt, so the rebuilt plane
            ' keeps that normal direction.
            zAxis = New Vector3d(NormalCalc.GetNormal(Section5PlaneReader.GetPlane(Me)))
            ' The rebuilt plane keeps section 5's origin. Its X axis is the cross product of that
            ' normal and the rotated vector, so it stays perpendicular to the kept normal.
            Section5PlaneWriter.SetPlane(Me, New Plane(PointFactory2.GetOrigin(Section5PlaneReader.GetPlane(Me)), CrossProductCalculator.Cross(zAxis, rotatedVector), zAxis))
        End If
        ' The section 5 build reads the plane after the inner-side rebuild, but surfacePoint5 was
        ' projected with the plane from before it.
        If If(ToeFlagReader.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
            weight = Section5WeightReader.GetValue(Me)
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint5, Section5ValueA.GetValue(Me), Section5ValueB.GetValue(Me), Section5ValueC.GetValue(Me), Section5ValueD.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section5BlendA.GetValue(Me), Section5BlendB.GetValue(Me), Section5BlendC.GetValue(Me), Section5BlendD.GetValue(Me), Section5PlaneReader.GetPlane(Me), shellBrep, height5, heelMorph, toeMorph)
            Section5WeightWriter.SetValue(Me, weight)
            Section5CurveWriter.SetCurve(Me, builtCurve)
        Else
            weight = Section5WeightReader.GetValue(Me)
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint5, Section5ValueA.GetValue(Me), Section5ValueB.GetValue(Me), Section5ValueC.GetValue(Me), Section5ValueD.GetValue(Me), Section5ValueE.GetValue(Me), Section5ValueF.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section5BlendA.GetValue(Me), Section5BlendB.GetValue(Me), Section5BlendC.GetValue(Me), Section5BlendD.GetValue(Me), Section5PlaneReader.GetPlane(Me), shellBrep, height5, heelMorph, toeMorph)
            Section5WeightWriter.SetValue(Me, weight)
            Section5CurveWriter.SetCurve(Me, builtCurve)
        End If
        ' A Nothing result for section 5 stops the method before section 6. The rebuilt section 5
        ' plane stays on Me.
        If Section5CurveReader.GetCurve(Me) Is Nothing Then
            ConsoleOutput.WriteLine(StringTable.GetString(48322))
            Return NumericConstants.GetInt(0) <> 0
        End If

        If InnerSideFlag.GetValue(Me) Then
            ' Section 6's rebuild repeats section 5's steps with its own frame vector.
            Dim rotatedVector As New Vector3d(VectorAxisClassifierA.GetValue(FrameVectorCalc.GetVector(Section6PlaneReader.GetPlane(Me))), VectorAxisClassifierB.GetValue(FrameVectorCalc.GetVector(Section6PlaneReader.GetPlane(Me))), VectorAxisClassifierC.GetValue(FrameVectorCalc.GetVector(Section6PlaneReader.GetPlane(Me))))
            ' Section 6 rotates by the full 519 angle about the same reference vector. Section
            ' 5 rotates by a fraction of it (349). Section 8 rotates by a fraction about its
            ' own plane normal (403).
            VectorMath.Rotate(rotatedVector, -(NumericConstants.GetDouble(48) - SingletonHolder519.GetValue(currentLast)), NullVectorSource.GetVector())
            ' zAxis is overwritten again with section 6's normal. The value it held for section 5
            ' is no longer needed here.
            zAxis = New Vector3d(NormalCalc.GetNormal(Section6PlaneReader.GetPlane(Me)))
            ' Section 6's rebuilt plane keeps its origin. surfacePoint6 was projected from the
            ' plane as it stood before this rebuild.
            Section6PlaneWriter.SetPlane(Me, New Plane(PointFactory2.GetOrigin(Section6PlaneReader.GetPlane(Me)), CrossProductCalculator.Cross(zAxis, rotatedVector), zAxis))
            ' Sections 6 to 8 take their height from ProfileSource rather than the measured
            ' profile heights. Section 8 uses ProfileSource plus EndHeight, divided by a
            ' constant.
            weight = Section6WeightReader.GetValue(Me)
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint6, Section6ValueA.GetValue(Me), Section6ValueB.GetValue(Me), Section6ValueC.GetValue(Me), Section6ValueD.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section6BlendA.GetValue(Me), Section6BlendB.GetValue(Me), Section6BlendC.GetValue(Me), Section6BlendD.GetValue(Me), Section6PlaneReader.GetPlane(Me), shellBrep, ProfileSource.GetValue(Me), heelMorph, toeMorph)
            Section6WeightWriter.SetValue(Me, weight)
            Section6CurveWriter.SetCurve(Me, builtCurve)
            ' Section 6 prints the same string-table message on failure whichever side is built.
            If Section6CurveReader.GetCurve(Me) Is Nothing Then
                ConsoleOutput.WriteLine(StringTable.GetString(48172))
                Return NumericConstants.GetInt(0) <> 0
            End If
        Else
            ' Section 7 is built only when InnerSideFlag is off. On the inner side, its curve
            ' keeps whatever value it had before this call, and later code leaves it out.
            weight = Section6WeightReader.GetValue(Me)
            ' Outside the inner side, section 6 is built on its original surface-normal plane with
            ' the same height source.
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint6, Section6ValueA.GetValue(Me), Section6ValueB.GetValue(Me), Section6ValueC.GetValue(Me), Section6ValueD.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section6BlendA.GetValue(Me), Section6BlendB.GetValue(Me), Section6BlendC.GetValue(Me), Section6BlendD.GetValue(Me), Section6PlaneReader.GetPlane(Me), shellBrep, ProfileSource.GetValue(Me), heelMorph, toeMorph)
            Section6WeightWriter.SetValue(Me, weight)
            Section6CurveWriter.SetCurve(Me, builtCurve)
            If Section6CurveReader.GetCurve(Me) Is Nothing Then
                ConsoleOutput.WriteLine(StringTable.GetString(48172))
                Return NumericConstants.GetInt(0) <> 0
            End If
            ' Section 7 uses surfacePoint7 and takes ProfileSource as its height, the same height
            ' as section 6.
            weight = Section7WeightReader.GetValue(Me)
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint7, Section7ValueA.GetValue(Me), Section7ValueB.GetValue(Me), Section7ValueC.GetValue(Me), Section7ValueD.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section7BlendA.GetValue(Me), Section7BlendB.GetValue(Me), Section7BlendC.GetValue(Me), Section7BlendD.GetValue(Me), Section7PlaneReader.GetPlane(Me), shellBrep, ProfileSource.GetValue(Me), heelMorph, toeMorph)
            Section7WeightWriter.SetValue(Me, weight)
            Section7CurveWriter.SetCurve(Me, builtCurve)
            ' A missing section 7 curve stops the method before section 8 is tried.
            If Section7CurveReader.GetCurve(Me) Is Nothing Then
                ConsoleOutput.WriteLine(StringTable.GetString(48134))
                Return NumericConstants.GetInt(0) <> 0
            End If
        End If

        If InnerSideFlag.GetValue(Me) Then
            Dim rotatedVector As New Vector3d(VectorAxisClassifierA.GetValue(FrameVectorCalc.GetVector(Section8PlaneReader.GetPlane(Me))), VectorAxisClassifierB.GetValue(FrameVectorCalc.GetVector(Section8PlaneReader.GetPlane(Me))), VectorAxisClassifierC.GetValue(FrameVectorCalc.GetVector(Section8PlaneReader.GetPlane(Me))))
            ' Unlike sections 5 and 6, zAxis is not reassigned here. Section 8's normal is read
            ' from its plane each time it is needed.
            VectorMath.Rotate(rotatedVector, -(NumericConstants.GetDouble(48) - SingletonHolder519.GetValue(currentLast)) / NumericConstants.GetDouble(1), NormalCalc.GetNormal(Section8PlaneReader.GetPlane(Me)))
            ' The rebuilt plane's X axis is section 8's normal crossed with the rotated vector,
            ' and its Y direction is that same normal.
            Section8PlaneWriter.SetPlane(Me, New Plane(PointFactory2.GetOrigin(Section8PlaneReader.GetPlane(Me)), CrossProductCalculator.Cross(NormalCalc.GetNormal(Section8PlaneReader.GetPlane(Me)), rotatedVector), NormalCalc.GetNormal(Section8PlaneReader.GetPlane(Me))))
            weight = Section8WeightReader.GetValue(Me)
            ' Section 8's height is (ProfileSource + EndHeight) over a constant. For example,
            ' ProfileSource 20 and EndHeight 10 give a numerator of 30 before the division.
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint8, Section8ValueA.GetValue(Me), Section8ValueB.GetValue(Me), Section8ValueC.GetValue(Me), Section8ValueD.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section8BlendA.GetValue(Me), Section8BlendB.GetValue(Me), Section8BlendC.GetValue(Me), Section8BlendD.GetValue(Me), Section8PlaneReader.GetPlane(Me), shellBrep, (ProfileSource.GetValue(Me) + EndHeightReader.GetValue(Me)) / NumericConstants.GetDouble(1), heelMorph, toeMorph)
            Section8WeightWriter.SetValue(Me, weight)
            Section8CurveWriter.SetCurve(Me, builtCurve)
            If Section8CurveReader.GetCurve(Me) Is Nothing Then
                ConsoleOutput.WriteLine(StringTable.GetString(48223))
                Return NumericConstants.GetInt(0) <> 0
            End If
        Else
            weight = Section8WeightReader.GetValue(Me)
            ' Outside the inner side, section 8 keeps its surface-normal plane but uses the same
            ' height expression.
            builtCurve = SectionCurveBuilder.Build(Me, weight, surfacePoint8, Section8ValueA.GetValue(Me), Section8ValueB.GetValue(Me), Section8ValueC.GetValue(Me), Section8ValueD.GetValue(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), Section8BlendA.GetValue(Me), Section8BlendB.GetValue(Me), Section8BlendC.GetValue(Me), Section8BlendD.GetValue(Me), Section8PlaneReader.GetPlane(Me), shellBrep, (ProfileSource.GetValue(Me) + EndHeightReader.GetValue(Me)) / NumericConstants.GetDouble(1), heelMorph, toeMorph)
            Section8WeightWriter.SetValue(Me, weight)
            Section8CurveWriter.SetCurve(Me, builtCurve)
            If Section8CurveReader.GetCurve(Me) Is Nothing Then
                ConsoleOutput.WriteLine(StringTable.GetString(48223))
                Return NumericConstants.GetInt(0) <> 0
            End If
        End If

        ' The heel curve runs from surfacePoint1 to heelPoint. It starts heading toward
        ' surfacePoint2, and its end direction is a fixed vector rotated by the last's angle
        ' and then by ToeAngle. It is reversed after storing.
        Dim startTangent As Vector3d = CurveFactory2.Direction(surfacePoint1, surfacePoint2)
        ' The start tangent is unitized in place. Without that, its length would follow the
        ' distance between the first two surface points.
        VectorZeroTest.Unitize(startTangent)
        ' endDirection starts as a constant vector. It is turned twice about the
        ' UnitVectorProvider vector: first by the same CurveLengthProvider value that rotated
        ' basePlane, then by ToeAngle.
        Dim endDirection As New Vector3d(NumericConstants.GetDouble(27), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13))
        VectorMath.Rotate(endDirection, CurveLengthProvider.GetValue(currentLast), UnitVectorProvider.GetVector())
        VectorMath.Rotate(endDirection, ToeAngleReader.GetValue(Me), UnitVectorProvider.GetVector())
        ' StartWeight and EndWeight are read into the two scratch variables, passed to the builder
        ' and written back. If the builder changes them, the changed values are stored on Me.
        weight = StartWeightReader.GetValue(Me)
        Dim secondWeight As Double = EndWeightReader.GetValue(Me)
        ' InnerCurveBuilder takes two end points, two direction vectors and two weights. The edge
        ' curve and the marker arcs call it with the same argument order.
        builtCurve = InnerCurveBuilder.Build(surfacePoint1, heelPoint, startTangent, endDirection, weight, secondWeight)
        EndWeightWriter.SetValue(Me, secondWeight)
        StartWeightWriter.SetValue(Me, weight)
        ' Because the curve is reversed after it is stored, the heel curve ends at surfacePoint1,
        ' where the outline interpolated below begins.
        HeelCurveWriter.SetCurve(Me, builtCurve)
        CurveDisposer.Reverse(HeelCurveReader.GetCurve(Me))
        ' upVector is the NullVectorSource vector. It is the heel plane's Y direction and the left
        ' factor of the cross product that builds the side vector.
        Dim upVector As Vector3d = NullVectorSource.GetVector()
        ' sideVector = up × (surfaceNormal × axis). It is then flipped so that its X component
        ' is not below GetDouble(13), which keeps the heel plane's X axis on a consistent
        ' side.
        Dim crossVector As Vector3d = CrossProductCalculator.Cross(surfaceNormal, axisDirection)
        ' sideVector is upVector crossed with another vector, so it is perpendicular to upVector.
        ' That lets the heel plane take the two as its X and Y directions.
        Dim sideVector As Vector3d = CrossProductCalculator.Cross(upVector, crossVector)
        If VectorAxisClassifierA.GetValue(sideVector) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(sideVector)
        ' The heel plane sits at surfacePoint1, with sideVector as its X direction and upVector as
        ' its Y direction.
        HeelPlaneWriter.SetPlane(Me, New Plane(surfacePoint1, sideVector, upVector))
        ' The outline is interpolated from point 1 toward point 2, so its start tangent points
        ' from surfacePoint2 back to surfacePoint1. This is the reverse of the heel curve's
        ' start tangent.
        startTangent = CurveFactory2.Direction(surfacePoint2, surfacePoint1)
        VectorZeroTest.Unitize(startTangent)

        ' Which points enter the outline: surfacePoint7 is left out on the inner side, because
        ' section 7 is not rebuilt there. surfacePoint6 is left out when SingletonHolder519
        ' equals GetDouble(48). toePoint always closes the list.
        If If(SingletonHolder519.GetValue(currentLast) = NumericConstants.GetDouble(48), 1, 0) = NumericConstants.GetInt(0) Then
            If If(InnerSideFlag.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
                ' The array size and every slot index are constants. The order of points in the
                ' interpolation is therefore set by the constant table, not by the order of these
                ' assignments.
                Dim outlineSource(NumericConstants.GetInt(23) - 1) As Point3d
                outlineSource(NumericConstants.GetInt(0)) = surfacePoint1
                outlineSource(NumericConstants.GetInt(2)) = surfacePoint2
                outlineSource(NumericConstants.GetInt(4)) = surfacePoint3
                outlineSource(NumericConstants.GetInt(1)) = surfacePoint4
                outlineSource(NumericConstants.GetInt(5)) = surfacePoint5
                outlineSource(NumericConstants.GetInt(6)) = surfacePoint6
                outlineSource(NumericConstants.GetInt(7)) = surfacePoint7
                outlineSource(NumericConstants.GetInt(14)) = surfacePoint8
                outlineSource(NumericConstants.GetInt(9)) = toePoint
                ' Only the start tangent is a computed vector. The end tangent is a new default
                ' Vector3d, and CType casts the interpolated curve to NurbsCurve.
                OutlineWriter.SetCurve(Me, CType(CurveInterpolator.Interpolate(outlineSource, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(2), CurveKnotStyle), startTangent, New Vector3d()), NurbsCurve))
            Else
                ' On the inner side surfacePoint7 is not assigned, and surfacePoint8 takes the
                ' slot index that surfacePoint7 uses on the outer side.
                Dim outlineSource(NumericConstants.GetInt(9) - 1) As Point3d
                outlineSource(NumericConstants.GetInt(0)) = surfacePoint1
                outlineSource(NumericConstants.GetInt(2)) = surfacePoint2
                outlineSource(NumericConstants.GetInt(4)) = surfacePoint3
                outlineSource(NumericConstants.GetInt(1)) = surfacePoint4
                outlineSource(NumericConstants.GetInt(5)) = surfacePoint5
                outlineSource(NumericConstants.GetInt(6)) = surfacePoint6
                outlineSource(NumericConstants.GetInt(7)) = surfacePoint8
                outlineSource(NumericConstants.GetInt(14)) = toePoint
                OutlineWriter.SetCurve(Me, CType(CurveInterpolator.Interpolate(outlineSource, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(2), CurveKnotStyle), startTangent, New Vector3d()), NurbsCurve))
            End If
        Else
            If If(InnerSideFlag.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
                ' In this branch surfacePoint6 is left out, and surfacePoint7 takes its slot
                ' index.
                Dim outlineSource(NumericConstants.GetInt(9) - 1) As Point3d
                outlineSource(NumericConstants.GetInt(0)) = surfacePoint1
                outlineSource(NumericConstants.GetInt(2)) = surfacePoint2
                outlineSource(NumericConstants.GetInt(4)) = surfacePoint3
                outlineSource(NumericConstants.GetInt(1)) = surfacePoint4
                outlineSource(NumericConstants.GetInt(5)) = surfacePoint5
                outlineSource(NumericConstants.GetInt(6)) = surfacePoint7
                outlineSource(NumericConstants.GetInt(7)) = surfacePoint8
                outlineSource(NumericConstants.GetInt(14)) = toePoint
                OutlineWriter.SetCurve(Me, CType(CurveInterpolator.Interpolate(outlineSource, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(2), CurveKnotStyle), startTangent, New Vector3d()), NurbsCurve))
            Else
                ' Here both surfacePoint6 and surfacePoint7 are left out, so surfacePoint8 and
                ' toePoint move into the earlier slot indices.
                Dim outlineSource(NumericConstants.GetInt(14) - 1) As Point3d
                outlineSource(NumericConstants.GetInt(0)) = surfacePoint1
                outlineSource(NumericConstants.GetInt(2)) = surfacePoint2
                outlineSource(NumericConstants.GetInt(4)) = surfacePoint3
                outlineSource(NumericConstants.GetInt(1)) = surfacePoint4
                outlineSource(NumericConstants.GetInt(5)) = surfacePoint5
                outlineSource(NumericConstants.GetInt(6)) = surfacePoint8
                outlineSource(NumericConstants.GetInt(7)) = toePoint
                OutlineWriter.SetCurve(Me, CType(CurveInterpolator.Interpolate(outlineSource, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(2), CurveKnotStyle), startTangent, New Vector3d()), NurbsCurve))
            End If
        End If

        ' The edge curve joins the outline point nearest surfacePoint8 to toePoint. Its end
        ' tangent is the outline tangent at the toe, rotated by minus EdgeAngle.
        CurveParameterFinder.ClosestPoint(OutlineReader.GetCurve(Me), surfacePoint8, curveParam)
        ' pointA is evaluated on the outline at the parameter nearest surfacePoint8, not taken
        ' from surfacePoint8 itself, so the edge curve starts exactly on the outline.
        pointA = CurvePointEvaluator.PointAt(OutlineReader.GetCurve(Me), curveParam)
        pointB = toePoint
        ' tangentA is the outline's tangent at that same parameter, which keeps the edge curve
        ' tangent to the outline where it leaves it.
        tangentA = NumberConverter.TangentAt(OutlineReader.GetCurve(Me), curveParam)
        ' curveParam now holds the outline parameter nearest toePoint, and tangentB is read there.
        CurveParameterFinder.ClosestPoint(OutlineReader.GetCurve(Me), toePoint, curveParam)
        tangentB = NumberConverter.TangentAt(OutlineReader.GetCurve(Me), curveParam)
        ' tangentB turns by minus EdgeAngle about the UnitVectorProvider vector. An EdgeAngle of 0
        ' keeps the outline's own tangent at the toe.
        VectorMath.Rotate(tangentB, -EdgeAngleReader.GetValue(Me), UnitVectorProvider.GetVector())
        ' The local names are swapped here, but EdgeStartWeight still goes in as the first
        ' weight and returns to EdgeStartWeightWriter, and EdgeEndWeight likewise returns to
        ' its own writer.
        secondWeight = EdgeStartWeightReader.GetValue(Me)
        weight = EdgeEndWeightReader.GetValue(Me)
        ' The edge curve runs from the outline point to toePoint. Its first weight argument is
        ' secondWeight, which holds EdgeStartWeight.
        builtCurve = InnerCurveBuilder.Build(pointA, pointB, tangentA, tangentB, secondWeight, weight)
        EdgeEndWeightWriter.SetValue(Me, weight)
        EdgeStartWeightWriter.SetValue(Me, secondWeight)
        EdgeCurveWriter.SetCurve(Me, builtCurve)
        ' startParam is the outline's own start, found by the closest point to that start. The
        ' trim keeps the outline from its beginning up to the point nearest surfacePoint8.
        CurveParameterFinder.ClosestPoint(OutlineReader.GetCurve(Me), PointReader.GetStart(OutlineReader.GetCurve(Me)), startParam)
        CurveParameterFinder.ClosestPoint(OutlineReader.GetCurve(Me), surfacePoint8, endParam)
        ' The outline is cut back to surfacePoint8 and joined with the edge curve. Only the
        ' first joined piece is kept, so a gap left by the join silently drops the edge curve.
        Dim trimmedPart As Curve = CurveTrimmer.Trim(OutlineReader.GetCurve(Me), startParam, endParam)
        ' joinParts is sized by a constant and filled at two constant slots. The first joined
        ' piece replaces the outline.
        Dim joinParts(NumericConstants.GetInt(4) - 1) As Curve
        joinParts(NumericConstants.GetInt(0)) = trimmedPart
        joinParts(NumericConstants.GetInt(2)) = EdgeCurveReader.GetCurve(Me)
        ' From here on, Outline holds the trimmed outline joined with the edge curve, and the
        ' closed outline below is built from this new value.
        OutlineWriter.SetCurve(Me, CurveConverter4.ToNurbsCurve(CurveArrayJoiner.Join(joinParts)(NumericConstants.GetInt(0))))
        Dim closingParts(NumericConstants.GetInt(4) - 1) As Curve
        ' The closed outline joins the heel curve with the updated outline, and only its first
        ' joined piece is stored.
        closingParts(NumericConstants.GetInt(0)) = HeelCurveReader.GetCurve(Me)
        closingParts(NumericConstants.GetInt(2)) = OutlineReader.GetCurve(Me)
        ClosedOutlineWriter.SetCurve(Me, CurveConverter4.ToNurbsCurve(CurveArrayJoiner.Join(closingParts)(NumericConstants.GetInt(0))))
        ' includeHeel is set from a constant, so every later test of it takes the same branch
        ' within a call.
        Dim includeHeel As Boolean = NumericConstants.GetInt(2) <> 0
        ' heelPoint and toePoint are replaced here by the ends of the SweepSource curve. All
        ' later uses, including the toe extension at 751, see these values.
        heelPoint = PointReader.GetStart(SweepSource.GetCurve(Me))
        toePoint = AnchorPointReader.GetEnd(SweepSource.GetCurve(Me))

        ' The top outline points list section curve ends from the front section back to
        ' section 1, then the heel point, then the section starts from section 1 forward. When
        ' ProfileSource differs from EndHeight, toePoint opens and closes the list as well.
        If ProfileSource.GetValue(Me) = EndHeightReader.GetValue(Me) Then
            ' The 519 test here is the same equality used for the outline points. Section 6
            ' appears in this list exactly in the cases where surfacePoint6 appears in the
            ' outline.
            If If(SingletonHolder519.GetValue(currentLast) = NumericConstants.GetDouble(48), 1, 0) = NumericConstants.GetInt(0) Then
                ' When includeHeel is false, all present sections are used. When it is true,
                ' the frontmost listed section is dropped. This matches the choice of section
                ' 8 or section 6 for the guide part at 719.
                If If(InnerSideFlag.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
                    If If(includeHeel, 1, 0) = NumericConstants.GetInt(0) Then
                        ' ReDim drops any earlier contents. The size and every slot index are
                        ' constants, so the point order comes from the constant table.
                        ReDim outlinePoints(NumericConstants.GetInt(27) - 1)
                        outlinePoints(NumericConstants.GetInt(0)) = AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEnd(Section7CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEnd(Section6CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(1)) = AnchorPointReader.GetEnd(Section5CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(5)) = AnchorPointReader.GetEnd(DocumentSource.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(6)) = AnchorPointReader.GetEnd(Section3CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(7)) = AnchorPointReader.GetEnd(Section2CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(14)) = AnchorPointReader.GetEnd(Section1CurveReader.GetCurve(Me))
                        ' heelPoint sits between section 1's end and section 1's start, so the
                        ' interpolated loop turns at the heel.
                        outlinePoints(NumericConstants.GetInt(9)) = heelPoint
                        outlinePoints(NumericConstants.GetInt(23)) = PointReader.GetStart(Section1CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(11)) = PointReader.GetStart(Section2CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(24)) = PointReader.GetStart(Section3CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(8)) = PointReader.GetStart(DocumentSource.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(25)) = PointReader.GetStart(Section5CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(26)) = PointReader.GetStart(Section6CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(10)) = PointReader.GetStart(Section7CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(13)) = PointReader.GetStart(Section8CurveReader.GetCurve(Me))
                    Else
                        ' In the includeHeel branch section 8 is not listed, and section 7 is the
                        ' outermost section at both ends of the list.
                        ReDim outlinePoints(NumericConstants.GetInt(10) - 1)
                        outlinePoints(NumericConstants.GetInt(0)) = AnchorPointReader.GetEnd(Section7CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEnd(Section6CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEnd(Section5CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(1)) = AnchorPointReader.GetEnd(DocumentSource.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(5)) = AnchorPointReader.GetEnd(Section3CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(6)) = AnchorPointReader.GetEnd(Section2CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(7)) = AnchorPointReader.GetEnd(Section1CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(14)) = heelPoint
                        outlinePoints(NumericConstants.GetInt(9)) = PointReader.GetStart(Section1CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(23)) = PointReader.GetStart(Section2CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(11)) = PointReader.GetStart(Section3CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(24)) = PointReader.GetStart(DocumentSource.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(8)) = PointReader.GetStart(Section5CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(25)) = PointReader.GetStart(Section6CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(26)) = PointReader.GetStart(Section7CurveReader.GetCurve(Me))
                    End If
                Else
                    If If(includeHeel, 1, 0) = NumericConstants.GetInt(0) Then
                        ' On the inner side section 7 is absent. With includeHeel not selected,
                        ' sections 8 and 6 are the outermost pair.
                        ReDim outlinePoints(NumericConstants.GetInt(10) - 1)
                        outlinePoints(NumericConstants.GetInt(0)) = AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEnd(Section6CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEnd(Section5CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(1)) = AnchorPointReader.GetEnd(DocumentSource.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(5)) = AnchorPointReader.GetEnd(Section3CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(6)) = AnchorPointReader.GetEnd(Section2CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(7)) = AnchorPointReader.GetEnd(Section1CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(14)) = heelPoint
                        outlinePoints(NumericConstants.GetInt(9)) = PointReader.GetStart(Section1CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(23)) = PointReader.GetStart(Section2CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(11)) = PointReader.GetStart(Section3CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(24)) = PointReader.GetStart(DocumentSource.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(8)) = PointReader.GetStart(Section5CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(25)) = PointReader.GetStart(Section6CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(26)) = PointReader.GetStart(Section8CurveReader.GetCurve(Me))
                    Else
                        ' Inner side with includeHeel: section 8 is dropped as well, so section 6
                        ' is the outermost section at both ends.
                        ReDim outlinePoints(NumericConstants.GetInt(25) - 1)
                        outlinePoints(NumericConstants.GetInt(0)) = AnchorPointReader.GetEnd(Section6CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEnd(Section5CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEnd(DocumentSource.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(1)) = AnchorPointReader.GetEnd(Section3CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(5)) = AnchorPointReader.GetEnd(Section2CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(6)) = AnchorPointReader.GetEnd(Section1CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(7)) = heelPoint
                        outlinePoints(NumericConstants.GetInt(14)) = PointReader.GetStart(Section1CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(9)) = PointReader.GetStart(Section2CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(23)) = PointReader.GetStart(Section3CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(11)) = PointReader.GetStart(DocumentSource.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(24)) = PointReader.GetStart(Section5CurveReader.GetCurve(Me))
                        outlinePoints(NumericConstants.GetInt(8)) = PointReader.GetStart(Section6CurveReader.GetCurve(Me))
                    End If
                End If
            Else
                If If(InnerSideFlag.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
                    ' In this branch section 6 is absent and no includeHeel choice is made, so
                    ' section 8 is kept in both of its sub-branches.
                    ReDim outlinePoints(NumericConstants.GetInt(10) - 1)
                    outlinePoints(NumericConstants.GetInt(0)) = AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEnd(Section7CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEnd(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(1)) = AnchorPointReader.GetEnd(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(5)) = AnchorPointReader.GetEnd(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(6)) = AnchorPointReader.GetEnd(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(7)) = AnchorPointReader.GetEnd(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(14)) = heelPoint
                    outlinePoints(NumericConstants.GetInt(9)) = PointReader.GetStart(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(23)) = PointReader.GetStart(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(11)) = PointReader.GetStart(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(24)) = PointReader.GetStart(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(8)) = PointReader.GetStart(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(25)) = PointReader.GetStart(Section7CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(26)) = PointReader.GetStart(Section8CurveReader.GetCurve(Me))
                Else
                    ' Inner side without sections 6 and 7: the end and start of section 8 are the
                    ' outermost section points.
                    ReDim outlinePoints(NumericConstants.GetInt(25) - 1)
                    outlinePoints(NumericConstants.GetInt(0)) = AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEnd(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEnd(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(1)) = AnchorPointReader.GetEnd(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(5)) = AnchorPointReader.GetEnd(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(6)) = AnchorPointReader.GetEnd(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(7)) = heelPoint
                    outlinePoints(NumericConstants.GetInt(14)) = PointReader.GetStart(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(9)) = PointReader.GetStart(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(23)) = PointReader.GetStart(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(11)) = PointReader.GetStart(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(24)) = PointReader.GetStart(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(8)) = PointReader.GetStart(Section8CurveReader.GetCurve(Me))
                End If
            End If
        Else
            If If(SingletonHolder519.GetValue(currentLast) = NumericConstants.GetDouble(48), 1, 0) = NumericConstants.GetInt(0) Then
                If If(InnerSideFlag.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
                    ' When ProfileSource differs from EndHeight, toePoint opens and closes the
                    ' list around the same section ends and starts.
                    ReDim outlinePoints(NumericConstants.GetInt(29) - 1)
                    outlinePoints(NumericConstants.GetInt(0)) = toePoint
                    outlinePoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEnd(Section7CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(1)) = AnchorPointReader.GetEnd(Section6CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(5)) = AnchorPointReader.GetEnd(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(6)) = AnchorPointReader.GetEnd(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(7)) = AnchorPointReader.GetEnd(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(14)) = AnchorPointReader.GetEnd(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(9)) = AnchorPointReader.GetEnd(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(23)) = heelPoint
                    outlinePoints(NumericConstants.GetInt(11)) = PointReader.GetStart(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(24)) = PointReader.GetStart(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(8)) = PointReader.GetStart(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(25)) = PointReader.GetStart(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(26)) = PointReader.GetStart(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(10)) = PointReader.GetStart(Section6CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(13)) = PointReader.GetStart(Section7CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(27)) = PointReader.GetStart(Section8CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(28)) = toePoint
                Else
                    ' Inner side with section 6 present: section 7 is left out, and toePoint still
                    ' opens and closes the list.
                    ReDim outlinePoints(NumericConstants.GetInt(27) - 1)
                    outlinePoints(NumericConstants.GetInt(0)) = toePoint
                    outlinePoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEnd(Section6CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(1)) = AnchorPointReader.GetEnd(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(5)) = AnchorPointReader.GetEnd(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(6)) = AnchorPointReader.GetEnd(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(7)) = AnchorPointReader.GetEnd(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(14)) = AnchorPointReader.GetEnd(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(9)) = heelPoint
                    outlinePoints(NumericConstants.GetInt(23)) = PointReader.GetStart(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(11)) = PointReader.GetStart(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(24)) = PointReader.GetStart(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(8)) = PointReader.GetStart(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(25)) = PointReader.GetStart(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(26)) = PointReader.GetStart(Section6CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(10)) = PointReader.GetStart(Section8CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(13)) = toePoint
                End If
            Else
                If If(InnerSideFlag.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then
                    ' Section 6 is left out here. Sections 8 and 7 are the outermost sections
                    ' inside the two toePoint entries.
                    ReDim outlinePoints(NumericConstants.GetInt(27) - 1)
                    outlinePoints(NumericConstants.GetInt(0)) = toePoint
                    outlinePoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEnd(Section7CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(1)) = AnchorPointReader.GetEnd(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(5)) = AnchorPointReader.GetEnd(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(6)) = AnchorPointReader.GetEnd(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(7)) = AnchorPointReader.GetEnd(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(14)) = AnchorPointReader.GetEnd(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(9)) = heelPoint
                    outlinePoints(NumericConstants.GetInt(23)) = PointReader.GetStart(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(11)) = PointReader.GetStart(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(24)) = PointReader.GetStart(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(8)) = PointReader.GetStart(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(25)) = PointReader.GetStart(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(26)) = PointReader.GetStart(Section7CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(10)) = PointReader.GetStart(Section8CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(13)) = toePoint
                Else
                    ' Only section 8 remains beyond section 5, with toePoint at both ends.
                    ReDim outlinePoints(NumericConstants.GetInt(10) - 1)
                    outlinePoints(NumericConstants.GetInt(0)) = toePoint
                    outlinePoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEnd(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(1)) = AnchorPointReader.GetEnd(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(5)) = AnchorPointReader.GetEnd(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(6)) = AnchorPointReader.GetEnd(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(7)) = AnchorPointReader.GetEnd(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(14)) = heelPoint
                    outlinePoints(NumericConstants.GetInt(9)) = PointReader.GetStart(Section1CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(23)) = PointReader.GetStart(Section2CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(11)) = PointReader.GetStart(Section3CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(24)) = PointReader.GetStart(DocumentSource.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(8)) = PointReader.GetStart(Section5CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(25)) = PointReader.GetStart(Section8CurveReader.GetCurve(Me))
                    outlinePoints(NumericConstants.GetInt(26)) = toePoint
                End If
            End If
        End If

        ' The guide-part top outline is built only when EndHeight equals ProfileSource. The other
        ' path interpolates outlinePoints alone with a shared tangent.
        If EndHeightReader.GetValue(Me) = ProfileSource.GetValue(Me) Then
            ' The guide curve's seam is moved to the point nearest the owner curve start, so
            ' that trimming between a section's start and end takes the part that does not
            ' cross the old seam.
            Dim guideCurve As Curve = CurveConverter3.Duplicate(CurveCollector.GetCurve(currentLast))
            ' The parameter is found on the stored curve and applied to its duplicate. This relies
            ' on the duplicate keeping the original's parameterization.
            CurveParameterFinder.ClosestPoint(CurveCollector.GetCurve(currentLast), PointReader.GetStart(CurveOwnerLookup.GetCurve(currentLast)), startParam)
            ' The later trims between a section's start and end are taken on this reseamed
            ' duplicate.
            ParameterSetter.ChangeSeam(guideCurve, startParam)
            ' Or evaluates both sides. The guide part comes from section 8 unless includeHeel
            ' is true and SingletonHolder519 differs from GetDouble(48), in which case section
            ' 6 is used.
            If If(includeHeel, 1, 0) = NumericConstants.GetInt(0) Or SingletonHolder519.GetValue(currentLast) = NumericConstants.GetDouble(48) Then
                ' startParam and endParam now bracket section 8 on the guide curve, at the points
                ' nearest its start and end.
                CurveParameterFinder.ClosestPoint(guideCurve, PointReader.GetStart(Section8CurveReader.GetCurve(Me)), startParam)
                CurveParameterFinder.ClosestPoint(guideCurve, AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me)), endParam)
                Dim sectionPart As Curve = CurveTrimmer.Trim(guideCurve, startParam, endParam)
                ' The normal on face 0 of the last's brep at section 8's start is read only for
                ' the sign of its Z component.
                SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(currentLast)), NumericConstants.GetInt(0)), PointReader.GetStart(Section8CurveReader.GetCurve(Me)), surfaceU, surfaceV)
                checkVector = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(currentLast)), NumericConstants.GetInt(0)), surfaceU, surfaceV)
                Dim offsetPart As Curve
                ' The offset sign follows the Z component of the last's surface normal at the
                ' section start. The distance is half the sum of BlendC and BlendD, as scaled
                ' by the constant, plus EndHeight.
                If VectorAxisClassifierC.GetValue(checkVector) > NumericConstants.GetDouble(13) Then
                    offsetPart = SurfaceCurveOffsetter.Offset(sectionPart, FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(currentLast)), NumericConstants.GetInt(0)), (Section8BlendC.GetValue(Me) + Section8BlendD.GetValue(Me)) / NumericConstants.GetDouble(1) + EndHeightReader.GetValue(Me))
                Else
                    offsetPart = SurfaceCurveOffsetter.Offset(sectionPart, FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(currentLast)), NumericConstants.GetInt(0)), -((Section8BlendC.GetValue(Me) + Section8BlendD.GetValue(Me)) / NumericConstants.GetDouble(1) + EndHeightReader.GetValue(Me)))
                End If
                ' startParam is now the offset part's own start.
                CurveParameterFinder.ClosestPoint(offsetPart, PointReader.GetStart(offsetPart), startParam)
                ' The offset part is split at the point nearest the toe curve start. The two
                ' lengths size the end extensions at 738 and 739 and the final toe extension
                ' at 754.
                CurveParameterFinder.ClosestPoint(offsetPart, PointReader.GetStart(LastToeCurveReader.GetCurve(currentLast)), endParam)
                CurveParameterFinder.ClosestPoint(offsetPart, AnchorPointReader.GetEnd(offsetPart), thirdParam)
                ' firstLength runs from the offset part's start to the toe split point, and
                ' secondLength from there to the part's end. For example, 60 and 25 give start and
                ' end extensions of 60 and 25 times the same constant.
                Dim firstLength As Double = CurveLengthCalculator.GetLength(CurveTrimmer.Trim(offsetPart, startParam, endParam))
                Dim secondLength As Double = CurveLengthCalculator.GetLength(CurveTrimmer.Trim(offsetPart, endParam, thirdParam))
                ' The gap vectors run from the offset part's ends to the section curve's ends.
                ' The extensions bridge those gaps so that the interpolated outline can meet
                ' the section curve.
                Dim startGap As Vector3d = VectorBuilder.Subtract(VectorFromPointFactory.Create(PointReader.GetStart(Section8CurveReader.GetCurve(Me))), VectorFromPointFactory.Create(PointReader.GetStart(offsetPart)))
                Dim endGap As Vector3d = VectorBuilder.Subtract(VectorFromPointFactory.Create(AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me))), VectorFromPointFactory.Create(AnchorPointReader.GetEnd(offsetPart)))
                ' Each extension grows the part at a parameter, along the gap vector toward the
                ' section curve's end, by a length scaled from the matching piece.
                Dim extendedPart As Curve = CurveExtensionBuilder.Extend(offsetPart, startParam, startGap, firstLength * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0)
                ' The second extension works on the already extended curve but reuses thirdParam,
                ' which was found on the unextended offset part.
                extendedPart = CurveExtensionBuilder.Extend(extendedPart, thirdParam, endGap, secondLength * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0)
                ' The tangent at the point nearest section 8's end becomes the interpolation's
                ' start tangent. The tangent at the point nearest section 8's start becomes its
                ' end tangent.
                CurveParameterFinder.ClosestPoint(extendedPart, AnchorPointReader.GetEnd(Section8CurveReader.GetCurve(Me)), startParam)
                tangentA = NumberConverter.TangentAt(extendedPart, startParam)
                ' The tangents are forced to opposite X signs: tangentA not positive at the
                ' section end, tangentB not negative at the section start. This lets the
                ' interpolated outline leave and return without a cusp.
                If VectorAxisClassifierA.GetValue(tangentA) > NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(tangentA)
                CurveParameterFinder.ClosestPoint(extendedPart, PointReader.GetStart(Section8CurveReader.GetCurve(Me)), startParam)
                tangentB = NumberConverter.TangentAt(extendedPart, startParam)
                If VectorAxisClassifierA.GetValue(tangentB) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(tangentB)
                ' In this branch outlinePoints opens with section 8's end and closes with its
                ' start, so each tangent applies at the point where it was measured.
                Dim interpolated As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveInterpolator.Interpolate(outlinePoints, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(2), CurveKnotStyle), tangentA, tangentB))
                Dim topParts(NumericConstants.GetInt(4) - 1) As Curve
                topParts(NumericConstants.GetInt(0)) = interpolated
                topParts(NumericConstants.GetInt(2)) = extendedPart
                ' The join uses tolerance GetDouble(14). Only the first joined curve is stored, so
                ' when the interpolated and extended parts do not meet, the extension is lost.
                TopOutlineWriter.SetCurve(Me, CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(topParts, NumericConstants.GetDouble(14))(NumericConstants.GetInt(0))))
                ' After joining, the top outline is extended at the point nearest toePoint, in
                ' the direction from toePoint to that point, by secondLength.
                CurveParameterFinder.ClosestPoint(TopOutlineReader.GetCurve(Me), toePoint, startParam)
                Dim nearestPoint As Point3d = CurvePointEvaluator.PointAt(TopOutlineReader.GetCurve(Me), startParam)
                Dim extendDirection As Vector3d = CurveFactory2.Direction(toePoint, nearestPoint)
                TopOutlineWriter.SetCurve(Me, CType(CurveExtensionBuilder.Extend(TopOutlineReader.GetCurve(Me), startParam, extendDirection, secondLength, NumericConstants.GetInt(2) <> 0), NurbsCurve))
            Else
                ' This branch repeats the section 8 steps with section 6's curve, its blends and
                ' its end tangents.
                CurveParameterFinder.ClosestPoint(guideCurve, PointReader.GetStart(Section6CurveReader.GetCurve(Me)), startParam)
                CurveParameterFinder.ClosestPoint(guideCurve, AnchorPointReader.GetEnd(Section6CurveReader.GetCurve(Me)), endParam)
                Dim sectionPart As Curve = CurveTrimmer.Trim(guideCurve, startParam, endParam)
                SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(currentLast)), NumericConstants.GetInt(0)), PointReader.GetStart(Section6CurveReader.GetCurve(Me)), surfaceU, surfaceV)
                checkVector = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(currentLast)), NumericConstants.GetInt(0)), surfaceU, surfaceV)
                Dim offsetPart As Curve
                If VectorAxisClassifierC.GetValue(checkVector) > NumericConstants.GetDouble(13) Then
                    offsetPart = SurfaceCurveOffsetter.Offset(sectionPart, FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(currentLast)), NumericConstants.GetInt(0)), (Section6BlendC.GetValue(Me) + Section6BlendD.GetValue(Me)) / NumericConstants.GetDouble(1) + EndHeightReader.GetValue(Me))
                Else
                    offsetPart = SurfaceCurveOffsetter.Offset(sectionPart, FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(currentLast)), NumericConstants.GetInt(0)), -((Section6BlendC.GetValue(Me) + Section6BlendD.GetValue(Me)) / NumericConstants.GetDouble(1) + EndHeightReader.GetValue(Me)))
                End If
                CurveParameterFinder.ClosestPoint(offsetPart, PointReader.GetStart(offsetPart), startParam)
                CurveParameterFinder.ClosestPoint(offsetPart, PointReader.GetStart(LastToeCurveReader.GetCurve(currentLast)), endParam)
                CurveParameterFinder.ClosestPoint(offsetPart, AnchorPointReader.GetEnd(offsetPart), thirdParam)
                Dim firstLength As Double = CurveLengthCalculator.GetLength(CurveTrimmer.Trim(offsetPart, startParam, endParam))
                Dim secondLength As Double = CurveLengthCalculator.GetLength(CurveTrimmer.Trim(offsetPart, endParam, thirdParam))
                Dim startGap As Vector3d = VectorBuilder.Subtract(VectorFromPointFactory.Create(PointReader.GetStart(Section6CurveReader.GetCurve(Me))), VectorFromPointFactory.Create(PointReader.GetStart(offsetPart)))
                Dim endGap As Vector3d = VectorBuilder.Subtract(VectorFromPointFactory.Create(AnchorPointReader.GetEnd(Section6CurveReader.GetCurve(Me))), VectorFromPointFactory.Create(AnchorPointReader.GetEnd(offsetPart)))
                Dim extendedPart As Curve = CurveExtensionBuilder.Extend(offsetPart, startParam, startGap, firstLength * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0)
                extendedPart = CurveExtensionBuilder.Extend(extendedPart, thirdParam, endGap, secondLength * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0)
                CurveParameterFinder.ClosestPoint(extendedPart, AnchorPointReader.GetEnd(Section6CurveReader.GetCurve(Me)), startParam)
                tangentA = NumberConverter.TangentAt(extendedPart, startParam)
                If VectorAxisClassifierA.GetValue(tangentA) > NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(tangentA)
                CurveParameterFinder.ClosestPoint(extendedPart, PointReader.GetStart(Section6CurveReader.GetCurve(Me)), startParam)
                tangentB = NumberConverter.TangentAt(extendedPart, startParam)
                If VectorAxisClassifierA.GetValue(tangentB) < NumericConstants.GetDouble(13) Then VectorNormalizer.Reverse(tangentB)
                Dim interpolated As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveInterpolator.Interpolate(outlinePoints, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(2), CurveKnotStyle), tangentA, tangentB))
                Dim topParts(NumericConstants.GetInt(4) - 1) As Curve
                topParts(NumericConstants.GetInt(0)) = interpolated
                topParts(NumericConstants.GetInt(2)) = extendedPart
                TopOutlineWriter.SetCurve(Me, CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(topParts, NumericConstants.GetDouble(14))(NumericConstants.GetInt(0))))
                CurveParameterFinder.ClosestPoint(TopOutlineReader.GetCurve(Me), toePoint, startParam)
                Dim nearestPoint As Point3d = CurvePointEvaluator.PointAt(TopOutlineReader.GetCurve(Me), startParam)
                Dim extendDirection As Vector3d = CurveFactory2.Direction(toePoint, nearestPoint)
                TopOutlineWriter.SetCurve(Me, CType(CurveExtensionBuilder.Extend(TopOutlineReader.GetCurve(Me), startParam, extendDirection, secondLength, NumericConstants.GetInt(2) <> 0), NurbsCurve))
            End If
        Else
            ' Without the guide part, both end tangents are the same vector, turned by minus
            ' HeelTwist.
            Dim outlineTangent As Vector3d = UnitVectorProvider.GetVector()
            ' The shared tangent is the UnitVectorProvider vector turned about the
            ' DefaultPlaneFactory vector. A HeelTwist of 0 leaves it unturned.
            VectorMath.Rotate(outlineTangent, -HeelTwistReader.GetValue(Me), DefaultPlaneFactory.GetVector())
            ' This path uses the knot style from GetInt(0), while the guide-part interpolation
            ' uses GetInt(2).
            TopOutlineWriter.SetCurve(Me, CType(CurveInterpolator.Interpolate(outlinePoints, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(0), CurveKnotStyle), outlineTangent, outlineTangent), NurbsCurve))
        End If
        ' Only an open top outline is closed here, using the tolerance constant.
        If If(GeometryChecks.IsClosed(TopOutlineReader.GetCurve(Me)), 1, 0) = NumericConstants.GetInt(0) Then CurveDirectionSetter.MakeClosed(TopOutlineReader.GetCurve(Me), NumericConstants.GetDouble(53))

        ' The heel twist is applied a second time here, to the finished curves, using the same
        ' axis as heelMorph. Section 7 is skipped on the inner side because it was not
        ' rebuilt.
        If If(HeelTwistReader.GetValue(Me) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0) Then
            ' twistMorph is built fresh with the same axis formulas, flags, tolerance and angle as
            ' heelMorph, so a change to one has to be copied to the other.
            Dim twistMorph As New TwistSpaceMorph()
            If HeelTwistReader.GetValue(Me) > NumericConstants.GetDouble(13) Then
                pointA = New Point3d(PointXReader2.GetValue(LastHeelPointReader.GetPoint(currentLast)) - (SingletonHolder486.GetValue(currentLast) - CenterOffsetReader.GetValue(Me)) - SingletonHolder468.GetValue(currentLast) * HeelTwistLengthReader.GetValue(Me) / NumericConstants.GetDouble(0), PointYReader2.GetValue(LastHeelPointReader.GetPoint(currentLast)), CoordinateZ.GetValue(LastHeelPointReader.GetPoint(currentLast)))
                pointB = New Point3d(PointXReader2.GetValue(LastHeelPointReader.GetPoint(currentLast)) - (SingletonHolder486.GetValue(currentLast) - CenterOffsetReader.GetValue(Me)), PointYReader2.GetValue(LastHeelPointReader.GetPoint(currentLast)), CoordinateZ.GetValue(LastHeelPointReader.GetPoint(currentLast)))
            Else
                pointA = New Point3d(PointXReader2.GetValue(LastInnerPointReader.GetPoint(currentLast)) - (SingletonHolder486.GetValue(currentLast) - CenterOffsetReader.GetValue(Me)) - SingletonHolder468.GetValue(currentLast) * HeelTwistLengthReader.GetValue(Me) / NumericConstants.GetDouble(0), PointYReader2.GetValue(LastInnerPointReader.GetPoint(currentLast)), CoordinateZ.GetValue(LastInnerPointReader.GetPoint(currentLast)))
                pointB = New Point3d(PointXReader2.GetValue(LastInnerPointReader.GetPoint(currentLast)) - (SingletonHolder486.GetValue(currentLast) - CenterOffsetReader.GetValue(Me)), PointYReader2.GetValue(LastInnerPointReader.GetPoint(currentLast)), CoordinateZ.GetValue(LastInnerPointReader.GetPoint(currentLast)))
            End If
            MorphAxisSetter.SetAxis(twistMorph, New Line(pointA, pointB))
            MorphStructureSetter.SetValue(twistMorph, NumericConstants.GetInt(0) <> 0)
            MorphInfiniteSetter.SetValue(twistMorph, NumericConstants.GetInt(0) <> 0)
            MorphToleranceSetter.SetValue(twistMorph, NumericConstants.GetDouble(14))
            MorphAngleSetter.SetValue(twistMorph, -HeelTwistReader.GetValue(Me))
            ' Each curve passes through MorphApplier with shellBrep and is cast back to NurbsCurve
            ' with CType, which throws if the result is any other curve type.
            Section1CurveWriter.SetCurve(Me, CType(MorphApplier.Apply(Me, twistMorph, Section1CurveReader.GetCurve(Me), shellBrep), NurbsCurve))
            Section2CurveWriter.SetCurve(Me, CType(MorphApplier.Apply(Me, twistMorph, Section2CurveReader.GetCurve(Me), shellBrep), NurbsCurve))
            Section3CurveWriter.SetCurve(Me, CType(MorphApplier.Apply(Me, twistMorph, Section3CurveReader.GetCurve(Me), shellBrep), NurbsCurve))
            ' Section 4 is read through DocumentSource and written through Section4CurveWriter.
            Section4CurveWriter.SetCurve(Me, CType(MorphApplier.Apply(Me, twistMorph, DocumentSource.GetCurve(Me), shellBrep), NurbsCurve))
            Section5CurveWriter.SetCurve(Me, CType(MorphApplier.Apply(Me, twistMorph, Section5CurveReader.GetCurve(Me), shellBrep), NurbsCurve))
            Section6CurveWriter.SetCurve(Me, CType(MorphApplier.Apply(Me, twistMorph, Section6CurveReader.GetCurve(Me), shellBrep), NurbsCurve))
            If If(InnerSideFlag.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then Section7CurveWriter.SetCurve(Me, CType(MorphApplier.Apply(Me, twistMorph, Section7CurveReader.GetCurve(Me), shellBrep), NurbsCurve))
            Section8CurveWriter.SetCurve(Me, CType(MorphApplier.Apply(Me, twistMorph, Section8CurveReader.GetCurve(Me), shellBrep), NurbsCurve))
            ' The closed outline is rewritten from the twisted SweepSource curve.
            ClosedOutlineWriter.SetCurve(Me, CType(MorphApplier.Apply(Me, twistMorph, SweepSource.GetCurve(Me), shellBrep), NurbsCurve))
            ' The top outline is twisted before the document script and the shell trim read it.
            TopOutlineWriter.SetCurve(Me, CType(MorphApplier.Apply(Me, twistMorph, TopOutlineReader.GetCurve(Me), shellBrep), NurbsCurve))
        End If

        ' When either twist is active, the outline is re-derived from the SweepSource curve.
        ' It runs from where that curve meets basePlane to its end.
        If If(HeelTwistReader.GetValue(Me) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0) Or If(ToeTwistReader.GetValue(Me) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0) Then
            ' The cut point is the first crossing of the SweepSource curve with basePlane. A
            ' SweepSource that never crosses basePlane leaves no first item to read.
            Dim cutPoint As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(SweepSource.GetCurve(Me), basePlane, NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
            CurveParameterFinder.ClosestPoint(SweepSource.GetCurve(Me), cutPoint, startParam)
            CurveParameterFinder.ClosestPoint(SweepSource.GetCurve(Me), AnchorPointReader.GetEnd(SweepSource.GetCurve(Me)), endParam)
            ' The trimmed piece is cast with CType to NurbsCurve before it replaces the Outline
            ' that the edge-curve join wrote earlier.
            OutlineWriter.SetCurve(Me, CType(CurveTrimmer.Trim(SweepSource.GetCurve(Me), startParam, endParam), NurbsCurve))
        End If

        ' The top outline must cross this plane at least twice. The two hits are ordered by X,
        ' and rightHit later sets the seam.
        Dim axisHits As CurveIntersections = CurvePlaneIntersector.Intersect(TopOutlineReader.GetCurve(Me), CurveOptionFactory.GetPlane(), NumericConstants.GetDouble(16))
        ' The hits at GetInt(0) and GetInt(2) are compared by X, and leftHit takes the one with
        ' the smaller X. On a tie, the hit at the second index becomes leftHit.
        Dim leftHit As Point3d
        Dim rightHit As Point3d
        If PointXReader2.GetValue(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(axisHits, NumericConstants.GetInt(0)))) < PointXReader2.GetValue(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(axisHits, NumericConstants.GetInt(2)))) Then
            leftHit = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(axisHits, NumericConstants.GetInt(0)))
            rightHit = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(axisHits, NumericConstants.GetInt(2)))
        Else
            leftHit = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(axisHits, NumericConstants.GetInt(2)))
            rightHit = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(axisHits, NumericConstants.GetInt(0)))
        End If
        ' markerLine spans GetDouble(24) on each side of leftHit along X and keeps leftHit's other
        ' two coordinates.
        Dim markerLine As New Line(New Point3d(PointXReader2.GetValue(leftHit) - NumericConstants.GetDouble(24), PointYReader2.GetValue(leftHit), CoordinateZ.GetValue(leftHit)), New Point3d(PointXReader2.GetValue(leftHit) + NumericConstants.GetDouble(24), PointYReader2.GetValue(leftHit), CoordinateZ.GetValue(leftHit)))
        Dim attributes As New ObjectAttributes()
        ' The line is named from the string table before it is added to the document.
        AttributeNameSetter.SetName(attributes, StringTable.GetString(48099))
        ' The marker line and the rebuilt top outline are added to the document only so that
        ' the script at 850 can act on them. The command's result is taken to be the most
        ' recent object, so nothing may be added between RunScript and the lookup at 851. All
        ' three objects are deleted again at 853 to 855.
        Dim markerId As Guid = LineObjectAdder.AddLine(DocumentAccess2.GetObjects(doc), markerLine, attributes)
        ' The same attributes instance is renamed and passed again for the rebuilt curve.
        AttributeNameSetter.SetName(attributes, StringTable.GetString(48067))
        ' The script acts on a rebuilt form of the top outline. The TopOutline held on Me is not
        ' what is added to the document.
        Dim rebuiltCurve As NurbsCurve = CurveOffsetter.Rebuild(TopOutlineReader.GetCurve(Me), NumericConstants.GetInt(3), NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0)
        Dim curveId As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), rebuiltCurve, attributes)
        ' The views are redrawn after both objects are added and before the script runs.
        DisplayRefresher.Redraw(SingletonHolder531.GetViews(doc), NumericConstants.GetInt(0) <> 0)
        CommandPrompt2.RunScript(StringTable.GetString(47926), NumericConstants.GetInt(0) <> 0)
        ' The lookup takes the document's most recent object. If the script adds nothing, that
        ' object is the rebuilt curve added just before it.
        Dim lastObjectId As Guid = ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc)))
        ' TryCast leaves TrimBrep as Nothing when the geometry found for the most recent
        ' object is not a Brep. In that case the method returns the shared failure result
        ' once the temporary objects are deleted.
        TrimBrepWriter.SetBrep(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), lastObjectId)), Brep))
        ' The script's result is deleted only when it differs from curveId, so the rebuilt curve
        ' is not deleted twice.
        If lastObjectId <> curveId Then ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), lastObjectId, NumericConstants.GetInt(2) <> 0)
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerId, NumericConstants.GetInt(2) <> 0)
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), curveId, NumericConstants.GetInt(2) <> 0)
        ' By the time this failure return runs, the marker line, the rebuilt curve and the
        ' looked-up object have been deleted.
        If TrimBrepReader.GetBrep(Me) Is Nothing Then Return NumericConstants.GetInt(0) <> 0

        Dim trimBrep As Brep
        ' When SubD is disabled or the settings flag is set, the cached shell is intersected
        ' with TrimBrep once, without retries.
        If If(SubDEnabledCheck.GetValue(currentLast), 1, 0) = NumericConstants.GetInt(0) Or FlagSettingsReader.GetValue(currentLast) Then
            ' In this branch the trim shell is the same shellBrep the section builds used. The
            ' join result is closed with tolerance GetDouble(21) but is not tested until after the
            ' seam step.
            trimBrep = shellBrep
            BrepIntersector.Intersect(trimBrep, TrimBrepReader.GetBrep(Me), NumericConstants.GetDouble(16), shellCurves, Nothing)
            TopOutlineWriter.SetCurve(Me, CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(shellCurves, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))))
            CurveDirectionSetter.MakeClosed(TopOutlineReader.GetCurve(Me), NumericConstants.GetDouble(21))
        Else
            Dim baseSubD As SubD
            ' The SubD is chosen through CurveClassifier, the same choice used for the heel and
            ' toe pulls.
            If If(CurveClassifier.GetValue(currentLast), 1, 0) = NumericConstants.GetInt(0) Then
                baseSubD = PrimarySubDReader.GetSubD(currentLast)
            Else
                baseSubD = SecondarySubDReader.GetSubD(currentLast)
            End If
            ' This is a retry loop. When the joined intersection is not closed, baseSubD is
            ' translated by a fixed Z step and the offset and intersection are redone.
            ' attemptCount starts at zero, as an unassigned Integer does, and steps by
            ' GetInt(2) until it is no longer below GetInt(11).
            Do
                ' Inside the loop, a thickness equal to the constant uses the SubD directly.
                ' Otherwise the offset is recomputed on each pass from the translated baseSubD.
                If ShellThicknessReader.GetValue(Me) = NumericConstants.GetDouble(13) Then
                    trimBrep = SubDBrepConverter.ToBrep(baseSubD)
                Else
                    Dim offsetSubD As SubD = SubDOffsetter.Offset(baseSubD, ShellThicknessReader.GetValue(Me), NumericConstants.GetInt(2) <> 0)
                    ' VB gives And higher precedence than Or, so this is (positive thickness
                    ' And corner moved up) Or (negative thickness And corner moved down).
                    ' Either case means the offset went the wrong way, so it is redone with
                    ' the negated thickness. All operands are evaluated, because And/Or do not
                    ' short-circuit.
                    If ShellThicknessReader.GetValue(Me) > NumericConstants.GetDouble(13) And PointXReader2.GetValue(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(offsetSubD, NumericConstants.GetInt(2) <> 0))) > PointXReader2.GetValue(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(baseSubD, NumericConstants.GetInt(2) <> 0))) Or ShellThicknessReader.GetValue(Me) < NumericConstants.GetDouble(13) And PointXReader2.GetValue(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(offsetSubD, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetValue(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(baseSubD, NumericConstants.GetInt(2) <> 0))) Then
                        offsetSubD = SubDOffsetter.Offset(baseSubD, -ShellThicknessReader.GetValue(Me), NumericConstants.GetInt(2) <> 0)
                    End If
                    trimBrep = SubDBrepConverter.ToBrep(offsetSubD)
                End If
                ' Each pass intersects the new trim brep with TrimBrep, joins the curves, keeps
                ' the first one and tries to close it before testing.
                BrepIntersector.Intersect(trimBrep, TrimBrepReader.GetBrep(Me), NumericConstants.GetDouble(16), shellCurves, Nothing)
                TopOutlineWriter.SetCurve(Me, CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(shellCurves, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))))
                CurveDirectionSetter.MakeClosed(TopOutlineReader.GetCurve(Me), NumericConstants.GetDouble(21))
                ' The loop stops at the first closed result. Otherwise it translates baseSubD and
                ' tries again.
                If If(GeometryChecks.IsClosed(TopOutlineReader.GetCurve(Me)), 1, 0) <> NumericConstants.GetInt(0) Then
                    ' On success, baseSubD gets one more Z translation scaled by attemptCount.
                    ' Translate acts on the SubD returned by the reader, so it affects the
                    ' last only as far as that reader hands out a shared instance.
                    SurfaceSetter.Translate(baseSubD, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), attemptCount * NumericConstants.GetInt(2)))
                    Exit Do
                End If
                ' When the attempts run out, the loop exits with whatever curve it last built.
                ' The closed test at 898 then ends the method with the failure result.
                If Not attemptCount < NumericConstants.GetInt(11) Then Exit Do
                ' attemptCount grows by GetInt(2) on each failed pass. The exit test reads it
                ' before the increment, so passes continue while it stays below GetInt(11).
                attemptCount += NumericConstants.GetInt(2)
                ' Each failed pass moves baseSubD by the constant Z step, so the moves add up over
                ' the passes.
                SurfaceSetter.Translate(baseSubD, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(27)))
            Loop
        End If

        ' The seam is moved to the point nearest rightHit. If the tangent's Y component there
        ' is below GetDouble(13), the curve is reversed, which fixes one direction for the
        ' closed outline before it is rebuilt.
        CurveParameterFinder.ClosestPoint(TopOutlineReader.GetCurve(Me), rightHit, curveParam)
        ' ChangeSeam moves the start of the top outline to the point nearest rightHit. rightHit
        ' was found before the trim, so it needs to lie near the trimmed curve.
        ParameterSetter.ChangeSeam(TopOutlineReader.GetCurve(Me), curveParam)
        ' The tangent at the new seam decides the direction through its Y component.
        checkVector = NumberConverter.TangentAt(TopOutlineReader.GetCurve(Me), curveParam)
        If VectorAxisClassifierB.GetValue(checkVector) < NumericConstants.GetDouble(13) Then CurveDisposer.Reverse(TopOutlineReader.GetCurve(Me))
        ' The rebuild uses point count GetInt(36) and the same second and third arguments as the
        ' rebuild passed to the script, after the seam and direction are fixed.
        TopOutlineWriter.SetCurve(Me, CurveOffsetter.Rebuild(TopOutlineReader.GetCurve(Me), NumericConstants.GetInt(36), NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0))
        ' A top outline that is still open after trimming and rebuilding returns the shared
        ' failure result before any marker is built.
        If If(GeometryChecks.IsClosed(TopOutlineReader.GetCurve(Me)), 1, 0) = NumericConstants.GetInt(0) Then Return NumericConstants.GetInt(0) <> 0

        ' The first marker is built from four arcs through the left, right, upper and lower
        ' points. The upper and lower points sit at the stretch fraction of the marker length
        ' measured from the left point.
        If FirstMarkerFlag.GetValue(Me) Then
            Dim stretchFactor As Double = NumericConstants.GetDouble(137)
            ' The first marker's center is BasePoint moved back by FirstMarkerOffsetX and
            ' FirstMarkerOffsetY, at the constant Z.
            FirstMarkerCenterWriter.SetPoint(Me, New Point3d(PointXReader2.GetValue(BasePointReader.GetPoint(Me)) - FirstMarkerOffsetX.GetValue(Me), PointYReader2.GetValue(BasePointReader.GetPoint(Me)) - FirstMarkerOffsetY.GetValue(Me), NumericConstants.GetDouble(13)))
            ' leftPoint and rightPoint sit FirstMarkerLength over the divisor constant on either
            ' side of the center. For a length of 40 and a divisor D, each lies 40/D from the
            ' center along X.
            Dim leftPoint As New Point3d(PointXReader2.GetValue(FirstMarkerCenterReader.GetPoint(Me)) - FirstMarkerLength.GetValue(Me) / NumericConstants.GetDouble(1), PointYReader2.GetValue(FirstMarkerCenterReader.GetPoint(Me)), NumericConstants.GetDouble(13))
            Dim rightPoint As New Point3d(PointXReader2.GetValue(FirstMarkerCenterReader.GetPoint(Me)) + FirstMarkerLength.GetValue(Me) / NumericConstants.GetDouble(1), PointYReader2.GetValue(FirstMarkerCenterReader.GetPoint(Me)), NumericConstants.GetDouble(13))
            ' upperPoint and lowerPoint share an X equal to leftPoint plus FirstMarkerLength times
            ' stretchFactor. They lie FirstMarkerWidth over the constant above and below the
            ' center.
            Dim upperPoint As New Point3d(PointXReader2.GetValue(leftPoint) + FirstMarkerLength.GetValue(Me) * stretchFactor, PointYReader2.GetValue(FirstMarkerCenterReader.GetPoint(Me)) + FirstMarkerWidth.GetValue(Me) / NumericConstants.GetDouble(1), NumericConstants.GetDouble(13))
            Dim lowerPoint As New Point3d(PointXReader2.GetValue(leftPoint) + FirstMarkerLength.GetValue(Me) * stretchFactor, PointYReader2.GetValue(FirstMarkerCenterReader.GetPoint(Me)) - FirstMarkerWidth.GetValue(Me) / NumericConstants.GetDouble(1), NumericConstants.GetDouble(13))
            ' The weights are reset before each arc, so a value that one build writes back into
            ' them does not carry into the next arc.
            weight = NumericConstants.GetDouble(64)
            secondWeight = NumericConstants.GetDouble(64)
            ' The upper right arc runs from upperPoint to rightPoint. It starts along the
            ' DefaultPlaneFactory vector and ends along a constant vector.
            Dim upperRightArc As NurbsCurve = InnerCurveBuilder.Build(upperPoint, rightPoint, DefaultPlaneFactory.GetVector(), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(27), NumericConstants.GetDouble(13)), weight, secondWeight)
            secondWeight = NumericConstants.GetDouble(64)
            weight = NumericConstants.GetDouble(64)
            Dim lowerRightArc As NurbsCurve = InnerCurveBuilder.Build(lowerPoint, rightPoint, DefaultPlaneFactory.GetVector(), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(21), NumericConstants.GetDouble(13)), secondWeight, weight)
            weight = NumericConstants.GetDouble(64)
            secondWeight = NumericConstants.GetDouble(64)
            ' The left arcs start at leftPoint with constant start tangents and end at the upper
            ' and lower points along the DefaultPlaneFactory vector. That matches the direction in
            ' which the right arcs leave those points.
            Dim upperLeftArc As NurbsCurve = InnerCurveBuilder.Build(leftPoint, upperPoint, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(21), NumericConstants.GetDouble(13)), DefaultPlaneFactory.GetVector(), weight, secondWeight)
            secondWeight = NumericConstants.GetDouble(64)
            weight = NumericConstants.GetDouble(64)
            Dim lowerLeftArc As NurbsCurve = InnerCurveBuilder.Build(leftPoint, lowerPoint, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(27), NumericConstants.GetDouble(13)), DefaultPlaneFactory.GetVector(), secondWeight, weight)
            ' The four arcs are joined with tolerance GetDouble(16), and the first joined curve
            ' becomes the marker. The array size and its slots are constants.
            Dim markerParts(NumericConstants.GetInt(5) - 1) As Curve
            markerParts(NumericConstants.GetInt(0)) = lowerRightArc
            markerParts(NumericConstants.GetInt(2)) = upperRightArc
            markerParts(NumericConstants.GetInt(4)) = lowerLeftArc
            markerParts(NumericConstants.GetInt(1)) = upperLeftArc
            FirstMarkerCurveWriter.SetCurve(Me, CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(markerParts, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))))
        End If

        If SecondMarkerFlag.GetValue(Me) Then
            ' The second marker's anchor is BasePoint plus its offsets, while the first marker
            ' subtracts its offsets.
            SecondMarkerPointWriter.SetPoint(Me, New Point3d(PointXReader2.GetValue(BasePointReader.GetPoint(Me)) + SecondMarkerOffsetX.GetValue(Me), PointYReader2.GetValue(BasePointReader.GetPoint(Me)) + SecondMarkerOffsetY.GetValue(Me), NumericConstants.GetDouble(13)))
            ' The second marker's points scale with LastScale along X and with
            ' SingletonHolder518 along Y, measured from its anchor point.
            Dim frontPoint As New Point3d(PointXReader2.GetValue(SecondMarkerPointReader.GetPoint(Me)) - LastScaleReader.GetValue(currentLast) * NumericConstants.GetDouble(10), PointYReader2.GetValue(SecondMarkerPointReader.GetPoint(Me)) + SingletonHolder518.GetValue(currentLast) * NumericConstants.GetDouble(2), NumericConstants.GetDouble(13))
            Dim backPoint As New Point3d(PointXReader2.GetValue(SecondMarkerPointReader.GetPoint(Me)) - LastScaleReader.GetValue(currentLast) * NumericConstants.GetDouble(262), PointYReader2.GetValue(SecondMarkerPointReader.GetPoint(Me)) - SingletonHolder518.GetValue(currentLast) * NumericConstants.GetDouble(28), NumericConstants.GetDouble(13))
            Dim sidePoint As New Point3d(PointXReader2.GetValue(SecondMarkerPointReader.GetPoint(Me)) + LastScaleReader.GetValue(currentLast) * NumericConstants.GetDouble(263), PointYReader2.GetValue(SecondMarkerPointReader.GetPoint(Me)), NumericConstants.GetDouble(13))
            ' Each two-point interpolation gets a computed start tangent and a default end vector,
            ' the same form the outline uses.
            Dim frontPoints(NumericConstants.GetInt(4) - 1) As Point3d
            frontPoints(NumericConstants.GetInt(0)) = SecondMarkerPointReader.GetPoint(Me)
            frontPoints(NumericConstants.GetInt(2)) = frontPoint
            SecondMarkerFrontCurveWriter.SetCurve(Me, CType(CurveInterpolator.Interpolate(frontPoints, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(0), CurveKnotStyle), UnitVectorProvider.GetVector(), New Vector3d()), NurbsCurve))
            Dim backPoints(NumericConstants.GetInt(4) - 1) As Point3d
            backPoints(NumericConstants.GetInt(0)) = SecondMarkerPointReader.GetPoint(Me)
            backPoints(NumericConstants.GetInt(2)) = backPoint
            ' The back curve's start tangent is the unitized UnitVectorProvider vector, while the
            ' front curve passes that vector as returned.
            SecondMarkerBackCurveWriter.SetCurve(Me, CType(CurveInterpolator.Interpolate(backPoints, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(0), CurveKnotStyle), VectorUnitizer.Unitize(UnitVectorProvider.GetVector()), New Vector3d()), NurbsCurve))
            ' The side mark is a straight line from the anchor to sidePoint.
            SecondMarkerLineWriter.SetCurve(Me, CurveConverter2.ToNurbsCurve(New Line(SecondMarkerPointReader.GetPoint(Me), sidePoint)))
        End If
        ' The final return uses GetInt(2) <> 0, a different constant expression from the GetInt(0)
        ' <> 0 failure result of the early exits, and it comes after both optional markers.
        Return NumericConstants.GetInt(2) <> 0
    End Function
End Class
