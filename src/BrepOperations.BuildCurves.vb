' Builds NURBS curves between two end points from their directions and turns curve or line input
' into Breps or points by running document commands. BuildCurveFromLines and BuildCurveFromPlane
' place one inner point and pass the three points to Holder118.ancc. BuildBlendCurve does the same
' with five points taken from a base curve made by InnerCurveBuilder.uph. AddBrepFromCurves and
' IntersectLinePlaneInDocument follow one order: add named temporary objects, run a prompt
' command, read back the newest document object, then delete everything they added.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect

Partial Module BrepOperations
    ''' <summary>
    ''' Returns a curve through the start point, the point where the two direction lines meet, and
    ''' the end point. Any exception in the try block, such as a missing intersection event or a
    ''' failed cast, falls back to InnerCurveBuilder.uph with both weights read from the same table
    ''' entry.
    ''' </summary>
    Public Function BuildCurveFromLines(ByVal startPoint As Point3d, ByVal endPoint As Point3d, ByVal startDirection As Vector3d, ByVal endDirection As Vector3d) As NurbsCurve
        Dim curve As NurbsCurve
        Dim startLine As Line
        Dim endLine As Line
        Dim cornerPoint As Point3d
        Dim intersections As CurveIntersections
        Try
            ' Both lines take their length from the same table entry, so they only meet when the
            ' corner lies within that reach of each point.
            startLine = New Line(startPoint, startDirection, DataTables.GetDouble(727))
            VectorNormalizer.van(endDirection)
            endLine = New Line(endPoint, endDirection, DataTables.GetDouble(727))
            intersections = CurveIntersector.uzn(CurveConverter2.ToNurbsCurve(startLine), CurveConverter2.ToNurbsCurve(endLine), DataTables.GetDouble(21), DataTables.GetDouble(21))
            ' Only the first intersection event is used. If the lines meet more than once, the
            ' other events are ignored.
            cornerPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(intersections, 0))
            curve = CType(Holder118.ancc(New Point3d() {startPoint, cornerPoint, endPoint}), NurbsCurve)
        Catch ex As Exception
            VectorNormalizer.van(endDirection)
            curve = InnerCurveBuilder.uph(startPoint, endPoint, startDirection, endDirection, DataTables.GetDouble(94), DataTables.GetDouble(94))
        End Try
        Return curve
    End Function

    ''' <summary>
    ''' Places the middle control point along direction from the start point. Its distance is the
    ''' start-to-plane distance scaled by lengthFactor over a table divisor.
    ''' </summary>
    Public Function BuildCurveFromPlane(ByVal startPoint As Point3d, ByVal endPoint As Point3d, ByVal direction As Vector3d, ByVal lengthFactor As Double) As NurbsCurve
        Dim curve As NurbsCurve
        Dim planePoint As Point3d
        Dim lineLength As Double
        Dim middlePoint As Point3d
        ' The plane sits at the end point with direction as its normal, so the hit point is where
        ' the start line reaches the end point's level along that axis.
        Dim endPlane As New Plane(endPoint, direction)
        Dim startLine As New Line(startPoint, direction, DataTables.GetDouble(20))
        Try
            planePoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurvePlaneIntersector.Intersect(CurveConverter2.ToNurbsCurve(startLine), endPlane, DataTables.GetDouble(16)), 0))
        Catch ex As Exception
            ' If reading the first intersection event throws, a second routine computes the
            ' line–plane point instead.
            planePoint = ori.ayej(ShapeLookup.tma(SingletonHolder455.GetPlugIn()), startLine, endPlane)
        End Try

        Dim distanceLine As New Line(startPoint, planePoint)
        lineLength = LineLengthCalculator.GetLength(distanceLine)
        ' The direction is rescaled here, so its incoming length does not affect the middle point.
        direction = VectorScaler3.ubx(lineLength * lengthFactor / DataTables.GetDouble(0), direction)
        middlePoint = MidpointCalculator.Add(startPoint, direction)
        curve = CType(Holder118.ancc(New Point3d() {startPoint, middlePoint, endPoint}), NurbsCurve)
        Return curve
    End Function

    ''' <summary>
    ''' Takes a base blend curve and rebuilds it through five points: its start, its control points
    ''' 1 and 2, an apex between them, and its end. It reads control points at indices 1 and 2, so
    ''' the base curve must have at least three.
    ''' </summary>
    Public Function BuildBlendCurve(ByVal startPoint As Point3d, ByVal endPoint As Point3d, ByVal startDirection As Vector3d, ByVal endDirection As Vector3d, ByVal startWeight As Double, ByVal endWeight As Double, ByVal shiftFactor As Double, ByVal offsetFactor As Double) As NurbsCurve
        Dim blendCurve As NurbsCurve
        Dim baseCurve As NurbsCurve
        Dim shiftDirection As Vector3d
        Dim shiftedPoint As Point3d
        Dim offsetDirection As Vector3d
        Dim apexPoint As Point3d
        Dim pointCurve As Curve
        baseCurve = InnerCurveBuilder.uph(startPoint, endPoint, startDirection, endDirection, startWeight, endWeight)
        shiftDirection = CurveFactory2.Subtract(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 2)), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 1)))
        VectorZeroTest.upx(shiftDirection)
        ' The shift scales the vector from control point 1 to control point 2 by shiftFactor over
        ' a table divisor, times pb.uax of the same two points. The shifted point therefore stays
        ' on the line through them.
        shiftDirection = VectorScaler.vpa(shiftDirection, shiftFactor / DataTables.GetDouble(0) * pb.uax(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 2)), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 1))))
        shiftedPoint = MidpointCalculator.Add(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 1)), shiftDirection)
        offsetDirection = CurveFactory2.Subtract(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 2)), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 1)))
        VectorZeroTest.upx(offsetDirection)
        ' The offset starts from the same control-point difference and is passed to VectorMath.wkk
        ' with a table value and the cross product of the two end directions. This uses the plane
        ' spanned by the end tangents.
        VectorMath.wkk(offsetDirection, DataTables.GetDouble(48), CrossProductCalculator.uap(startDirection, endDirection))
        offsetDirection = VectorScaler3.ubx(offsetFactor / DataTables.GetDouble(0) * pb.uax(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 2)), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 1))), offsetDirection)
        ' The apex is the shifted point moved by the scaled offset, so offsetFactor zero leaves it
        ' on the control-point line.
        apexPoint = MidpointCalculator.Add(shiftedPoint, offsetDirection)
        pointCurve = Holder118.ancc(New Point3d() {PointReader.GetStartPoint(baseCurve), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 1)), apexPoint, ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(baseCurve), 2)), AnchorPointReader.GetEndPoint(baseCurve)})
        blendCurve = CType(pointCurve, NurbsCurve)
        Return blendCurve
    End Function

    Public Function PointDistance(ByVal firstPoint As Point3d, ByVal secondPoint As Point3d) As Double
        Dim distance As Double
        ' Applies the same function with one table value to each coordinate difference, sums the
        ' three results, and applies the function again with another table value.
        distance = BernsteinBasis.Evaluate(BernsteinBasis.Evaluate(PointXReader2.GetX(firstPoint) - PointXReader2.GetX(secondPoint), DataTables.GetDouble(1)) + BernsteinBasis.Evaluate(PointYReader2.GetY(firstPoint) - PointYReader2.GetY(secondPoint), DataTables.GetDouble(1)) + BernsteinBasis.Evaluate(CoordinateZ.GetZ(firstPoint) - CoordinateZ.GetZ(secondPoint), DataTables.GetDouble(1)), DataTables.GetDouble(28))
        Return distance
    End Function

    ''' <summary>
    ''' Adds both curves under names from the string table and runs a prompt command whose text
    ''' depends on closeSurface. It then assumes the newest document object is the Brep that command
    ''' produced.
    ''' </summary>
    Public Function AddBrepFromCurves(ByVal doc As RhinoDoc, ByVal firstCurve As NurbsCurve, ByVal secondCurve As NurbsCurve, ByVal closeSurface As Boolean) As Brep
        Dim attributes As ObjectAttributes
        Dim firstId As Guid
        Dim secondId As Guid
        Dim brepId As Guid
        Dim resultBrep As Brep
        Dim isClosed As Boolean
        Dim closeOption As String
        DisplayRefresher.tyd(SingletonHolder531.tfk(doc), False)
        attributes = New ObjectAttributes()
        ' One attributes object is reused. Its name is changed before each AddCurve, so each curve
        ' keeps the name set just before it was added.
        AttributeNameSetter.tou(attributes, StringTable.sus(67181))
        firstId = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), firstCurve, attributes)
        AttributeNameSetter.tou(attributes, StringTable.sus(67195))
        secondId = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), secondCurve, attributes)
        isClosed = closeSurface
        If isClosed Then
            closeOption = StringTable.sus(67190)
        Else
            closeOption = StringTable.sus(67146)
        End If
        CommandPrompt2.tny(TextFormatter2.ujn(StringTable.sus(67145), closeOption, StringTable.sus(67033)), False)
        brepId = ObjectIdGetter.GetId(DocumentObjectLookup.ujf(DocumentAccess2.GetObjects(doc)))
        ' TryCast yields Nothing if the newest object's geometry is not a Brep, and Nothing is
        ' then returned.
        resultBrep = TryCast(DimensionCaster.tmi(DimensionFactory2.ujj(DocumentAccess2.GetObjects(doc), brepId)), Brep)
        ' The result geometry is read before these deletes, so removing the document objects does
        ' not lose the returned Brep.
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), brepId, True)
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), secondId, True)
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), firstId, True)
        Return resultBrep
    End Function

    ''' <summary>
    ''' Follows the same pattern for a line and a plane. It takes the newest document object after
    ''' the command as the intersection point.
    ''' </summary>
    Public Function IntersectLinePlaneInDocument(ByVal doc As RhinoDoc, ByVal inputLine As Line, ByVal cutPlane As Plane) As Point3d
        Dim attributes As ObjectAttributes
        Dim lineId As Guid
        Dim surfaceId As Guid
        Dim pointId As Guid
        Dim intersectionPoint As Point3d
        attributes = New ObjectAttributes()
        AttributeNameSetter.tou(attributes, StringTable.sus(66699))
        lineId = afy.vim(DocumentAccess2.GetObjects(doc), inputLine, attributes)
        AttributeNameSetter.tou(attributes, StringTable.sus(66845))
        ' The plane surface spans the same table interval in both directions, so the line must
        ' cross the plane within that square.
        surfaceId = SingletonSlot020.ahta(DocumentAccess2.GetObjects(doc), New PlaneSurface(cutPlane, New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12))), attributes)
        CommandPrompt2.tny(StringTable.sus(66919), False)
        pointId = ObjectIdGetter.GetId(DocumentObjectLookup.ujf(DocumentAccess2.GetObjects(doc)))
        intersectionPoint = PointObjectLocator.uwz(TryCast(DimensionCaster.tmi(DimensionFactory2.ujj(DocumentAccess2.GetObjects(doc), pointId)), Rhino.Geometry.Point))
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), lineId, True)
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), surfaceId, True)
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), pointId, True)
        Return intersectionPoint
    End Function

End Module
