' Builds the insert's design cross-section curve from the last boundary brep. The brep is split
' with the cross-section plane, and one resulting piece is picked as the large (medial) source
' curve and another as the small (lateral) one. Each source curve is intersected with a plane
' lifted along the cross-section normal by the medial or lateral height, which gives the point
' each new curve must reach. InnerCurveBuilder then draws a medial and a lateral curve from
' CenterPoint to those points, using directions rotated by the two angles. Those two curves are
' joined into the returned NURBS curve, and any failed intersection shows a message and returns
' Nothing.
Imports Rhino.Geometry
Imports Rhino
Imports Rhino.Geometry.Intersect
Imports Rhino.Commands
Imports System.Math
Imports Rhino.DocObjects

Partial Public Class Insert
#Region "Relative Measurements and Building the Design"
    'Designer curve that uses Rhinocommon to split the brep that this insert mimics and intersects it to get 2 curves
    'It merges the 2 curves and outputs the curve that defines the design of the insert
    Public Function DesignCrossSectionCurveBeforeSwitchingToLastEdgeRelativeMeasurements(ByRef DepthParameter As Double, ByRef CenterPoint As Point3d, ByVal CSmCPInner As Double, ByVal CSmCPOuter As Double, ByVal CSlCPInner As Double, ByVal CSlCPOuter As Double,
                                                                                          ByVal CSmCPTangent As Double, ByVal CSmCPNormal As Double, ByVal CSlCPTangent As Double, ByVal CSlCPNormal As Double, ByVal MedialAngle As Double, ByVal LateralAngle As Double,
                                                                                          ByVal MedialHeight As Double, ByVal LateralHeight As Double, ByVal CSPlane As Rhino.Geometry.Plane, ByVal LastBoundaryBrep As Rhino.Geometry.Brep) As NurbsCurve

        Dim SplitBrepCurves() As Curve = Nothing
        Dim SplitSourceCrv As NurbsCurve
        Dim TangentPlanePt As Point3d
        Dim LowerRibTangentPlane As Plane
        Dim IntxEvents As CurveIntersections
        Dim IntxPt As Point3d
        Dim RotatedDir As Vector3d
        Dim LargeCrvTransformed As NurbsCurve
        Dim SmallCrvTangentPlaneVec As Vector3d
        Dim SmallCrvTransformed As NurbsCurve
        Dim CrossSectionCurve As NurbsCurve
        Dim LowPt As Point3d
        Dim SplitCrvs() As Curve
        Dim FirstIsHigher As Boolean
        Dim CrvBox As BoundingBox
        Dim LargeCrv As NurbsCurve
        Dim SmallCrv As NurbsCurve
        Dim HeightVec As Vector3d
        Dim SmallIntxPt As Point3d
        Dim AreaCurvePointLst() As Point3d = Nothing
        Dim SplitBrepLargeSmallCurvesResult As Boolean

        ' The split uses the cross-section plane and a DataTables tolerance; the resulting curves
        ' arrive in SplitBrepCurves, which every later branch except the plane-check branch reads.
        SplitBrepLargeSmallCurvesResult = BrepCurveIntersector.SplitBrep(LastBoundaryBrep, CSPlane, DataTables.GetDouble(16), SplitBrepCurves, AreaCurvePointLst)

        ' When the plane check passes, both source curves come from the stored shell holders, and
        ' the split result is not used for them.
        If PlaneValidator.Check(CSPlane, ContextProvider.GetContext(Me)) Then
            LargeCrv = ShellHolder031.GetCurve(SingletonHolder456.GetValue(SingletonHolder455.GetInstance()))
            SmallCrv = ShellHolder032.GetCurve(SingletonHolder456.GetValue(SingletonHolder455.GetInstance()))

        Else
            ' When the split returns more pieces than the DataTables count, the pieces are joined
            ' with the DataTables join tolerance. Only the first joined curve is kept, in a fresh
            ' array whose size also comes from DataTables.
            If SplitBrepCurves.Length > DataTables.GetInt(4) Then
                Dim JoinedCurves(DataTables.GetInt(2) - 1) As Curve
                JoinedCurves(DataTables.GetInt(0)) = CurveArrayFactory.JoinCurves(SplitBrepCurves, DataTables.GetDouble(21))(DataTables.GetInt(0))
                SplitBrepCurves = JoinedCurves
            End If

            ' With enough curves, the Y of the first curve's start point is compared with a
            ' DataTables threshold; above it, that curve is taken as large, otherwise the roles
            ' swap.
            If SplitBrepCurves.Length > DataTables.GetInt(2) Then
                LowPt = PointReader.GetStartPoint(SplitBrepCurves(DataTables.GetInt(0)))
                If PointYReader2.GetY(LowPt) > DataTables.GetDouble(13) Then
                    LargeCrv = SplitBrepCurves(DataTables.GetInt(0))
                    SmallCrv = SplitBrepCurves(DataTables.GetInt(2))

                Else
                    LargeCrv = SplitBrepCurves(DataTables.GetInt(2))
                    SmallCrv = SplitBrepCurves(DataTables.GetInt(0))

                End If

            Else
                ' A single curve is converted to NURBS and split by a square planar surface on
                ' CurveOptionFactory's plane, with both intervals spanning the same two DataTables
                ' bounds, giving two pieces to classify.
                SplitSourceCrv = CurveConverter4.ToNurbsCurve(SplitBrepCurves(DataTables.GetInt(0)))
                SplitCrvs = CurveIntersectSplitter.Split(SplitSourceCrv, PlaneSurfaceFactory.ToBrep(New PlaneSurface(CurveOptionFactory.GetPlane(), New Interval(DataTables.GetDouble(39), DataTables.GetDouble(17)), New Interval(DataTables.GetDouble(39), DataTables.GetDouble(17)))), DataTables.GetDouble(16))

                'Compare the lowest points of the two split curves
                CrvBox = BoundingBoxFactory.GetBoundingBox(SplitCrvs(DataTables.GetInt(0)), DataTables.GetInt(0) <> 0)
                LowPt = BoundingBoxMin.GetMin(CrvBox)
                Dim FirstMinY As Double = PointYReader2.GetY(LowPt)
                CrvBox = BoundingBoxFactory.GetBoundingBox(SplitCrvs(DataTables.GetInt(2)), DataTables.GetInt(0) <> 0)
                LowPt = BoundingBoxMin.GetMin(CrvBox)
                ' The piece whose bounding-box minimum Y is higher becomes the large curve. For
                ' example, minimum Ys of 3 and 1 pick the first piece, while 1 and 3, or a tie,
                ' pick the second.
                FirstIsHigher = FirstMinY > PointYReader2.GetY(LowPt)

                If FirstIsHigher Then
                    LargeCrv = SplitCrvs(DataTables.GetInt(0))
                    SmallCrv = SplitCrvs(DataTables.GetInt(2))
                Else
                    LargeCrv = SplitCrvs(DataTables.GetInt(2))
                    SmallCrv = SplitCrvs(DataTables.GetInt(0))
                End If
            End If
        End If

        'Plane that is used to get the tangent points to measure to when merging curves
        HeightVec = VectorScaler3.Scale(MedialHeight, NormalCalc.GetNormal(CSPlane))
        ' The offset plane sits MedialHeight along the cross-section normal from CenterPoint,
        ' parallel to CSPlane; e.g. a unit normal (0,0,1), height 5 and center (1,2,0) put it
        ' through (1,2,5).
        TangentPlanePt = MidpointCalculator.Add(CenterPoint, HeightVec)
        LowerRibTangentPlane = New Plane(TangentPlanePt, NormalCalc.GetNormal(CSPlane))
        ' This crossing of the large curve with the offset plane is the point the medial curve is
        ' built to reach.
        IntxEvents = CurvePlaneIntersector.Intersect(LargeCrv, LowerRibTangentPlane, DataTables.GetDouble(16))

        ' A Nothing result shows a message and returns Nothing, so callers must handle a missing
        ' cross-section curve.
        If IntxEvents Is Nothing Then
            SingletonHolder478.ShowMessage(StringTable.GetString(82098), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(82052))
            Return Nothing
        End If

        IntxPt = New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13))
        ' Only the first intersection event is read; further crossings of the same plane are
        ' ignored.
        IntxPt = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(IntxEvents, DataTables.GetInt(0)))
        ' A Y equal to the DataTables reference value is treated as a failed intersection and
        ' aborts with a message.
        If PointYReader2.GetY(IntxPt) = DataTables.GetDouble(13) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(82064), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(82052))
            Return Nothing
        End If

        'Same tangent plane at the lateral height for the second curve
        HeightVec = VectorScaler3.Scale(LateralHeight, NormalCalc.GetNormal(CSPlane))
        TangentPlanePt = MidpointCalculator.Add(CenterPoint, HeightVec)
        LowerRibTangentPlane = New Plane(TangentPlanePt, NormalCalc.GetNormal(CSPlane))
        ' Same construction as the medial step, but with SmallCrv and LateralHeight, producing the
        ' lateral target point.
        IntxEvents = CurvePlaneIntersector.Intersect(SmallCrv, LowerRibTangentPlane, DataTables.GetDouble(16))

        If IntxEvents Is Nothing Then
            SingletonHolder478.ShowMessage(StringTable.GetString(82174), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(82052))
            Return Nothing
        End If

        SmallIntxPt = New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13))
        SmallIntxPt = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(IntxEvents, DataTables.GetInt(0)))
        If PointYReader2.GetY(SmallIntxPt) = DataTables.GetDouble(13) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(82113), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(82052))
            Return Nothing
        End If

        'Rotate the direction by the MedialAngle and build the medial curve
        RotatedDir = New Vector3d(PlaneAxisGetter.GetXAxis(CSPlane))
        ' The medial direction is the plane's X axis turned by MedialAngle about the axis returned
        ' by FrameVectorCalc for the same plane.
        VectorMath.Rotate(RotatedDir, MedialAngle, FrameVectorCalc.GetAxis(CSPlane))
        ' The builder gets the unrotated X axis and the rotated direction together with the medial
        ' inner and outer control-point values, and ends at IntxPt.
        LargeCrvTransformed = InnerCurveBuilder.Build(CenterPoint, IntxPt, PlaneAxisGetter.GetXAxis(CSPlane), RotatedDir, CSmCPInner, CSmCPOuter)

        'Rotate the direction by the negative LateralAngle and build the lateral curve
        RotatedDir = New Vector3d(PlaneAxisGetter.GetXAxis(CSPlane))
        ' The lateral vectors are reversed before use; the medial ones are passed as taken from
        ' the plane.
        VectorNormalizer.Unitize(RotatedDir)
        ' Negating LateralAngle turns the lateral direction the opposite way about the same axis;
        ' e.g. angles of 30 and 20 rotate the X axis by +30 and -20.
        VectorMath.Rotate(RotatedDir, -LateralAngle, FrameVectorCalc.GetAxis(CSPlane))
        SmallCrvTangentPlaneVec = PlaneAxisGetter.GetXAxis(CSPlane)
        VectorNormalizer.Unitize(SmallCrvTangentPlaneVec)
        ' The lateral curve uses the unitized X axis, the rotated lateral direction and the
        ' lateral control-point values, ending at SmallIntxPt.
        SmallCrvTransformed = InnerCurveBuilder.Build(CenterPoint, SmallIntxPt, SmallCrvTangentPlaneVec, RotatedDir, CSlCPInner, CSlCPOuter)
        CurveDisposer.Process(SmallCrvTransformed)

        'Join the medial and lateral curves into the cross section curve
        Dim JoinCrvs(DataTables.GetInt(4) - 1) As Curve
        JoinCrvs(DataTables.GetInt(0)) = LargeCrvTransformed
        JoinCrvs(DataTables.GetInt(2)) = SmallCrvTransformed
        ' Only the first curve of the join result is converted to NURBS and returned as the cross
        ' section.
        CrossSectionCurve = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.JoinCurves(JoinCrvs)(DataTables.GetInt(0)))

        Return CrossSectionCurve
    End Function
#End Region

End Class
