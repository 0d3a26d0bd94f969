' Builds one cross-section curve for a last by cutting its boundary brep with a section plane,
' sorting the cut into a medial and a lateral boundary curve, and then drawing two designed
' half-curves from a shared center point out to set heights on those boundaries. Data runs from
' the plane–brep cut, through the widest outline points (largest and smallest X) that fix the
' section's width direction, to the center and edge points, and then into
' CPM.CreateCrossSectionCurve once per half before the halves are joined. Both design methods read
' the current last from sBrariRex.Last. Both compare the section plane with RFCoordinatePlane, and
' on a match they use the stored RF and LF curves instead of a cut. In the main method the
' optional rear-foot twist morph is applied to points and end directions after they are computed
' in the unmorphed plane.
#Region "Imports"

Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports Rhino.Commands
Imports Rhino.Geometry.Collections
Imports Rhino.Geometry.Intersect
Imports Newtonsoft.Json
#End Region

Partial Public Class Insert
#Region "Morph and Show"


    ''' <summary>
    ''' The twist morph changes the curve geometry in place, and the same curve object is returned.
    ''' </summary>
    Public Function MorphExtendTrimCurve(ByVal TSM As Geometry.Morphs.TwistSpaceMorph, curve As Curve, BLNoTopOrBottom As Brep) As Curve
        Dim CurrentLast As Last = sBrariRex.Last
        'morph curve 
        TSM.Morph(curve)
        Return curve
    End Function
    ''' <summary>
    ''' Returns the joined medial and lateral section curve, running from lower to higher X, or
    ''' Nothing after a message box when an edge point cannot be found. CenterPoint is ByRef and is
    ''' overwritten with the projected, depth-shifted and possibly morphed center, so the caller
    ''' sees the point actually used. The angles go to Vector3d.Rotate and are therefore radians.
    ''' Roll is added to the depth and to both edge heights, so it shifts the whole section along
    ''' the plane's Y axis.
    ''' </summary>
    Public Function DesignCrossSectionCurve(ByRef DepthParameter As Double, ByRef CenterPoint As Point3d, ByVal CSmCPInner As Double, ByVal CSmCPOuter As Double, ByVal CSlCPInner As Double, ByVal CSlCPOuter As Double, CSmCPTangent As Double, CSmCPNormal As Double, CSlCPTangent As Double, CSlCPNormal As Double, ByVal MedialAngle As Double, ByVal LateralAngle As Double, ByVal MedialHeight As Double, ByVal LateralHeight As Double, ByVal CSPlane As Plane, ByVal LastBoundaryBrep As Brep, Roll As Double, ForeFootTwistMorph As SpaceMorph, RearFootTwistMorph As SpaceMorph) As NurbsCurve
        Dim CurrentLast As Last = sBrariRex.Last
        ' Zero converts to False. It becomes True only when the section plane equals
        ' RFCoordinatePlane, which switches to the stored RF/LF curves.
        Dim IsMedial As Boolean = 0

        '' check plane
        If CSPlane = Me.RFCoordinatePlane Then
            IsMedial = 1
        End If
        Dim LateralYMedialY As Curve()
        '' cut plane boundary and get medial and lateral curve
        ''create PlaneSurface
        Dim PBrep As Brep = Brep.TryConvertBrep(New PlaneSurface(CSPlane, New Interval(-150, 150), New Interval(-150, 150)))

        Dim IntersectionPoints As Point3d() = Nothing
        Intersection.BrepBrep(LastBoundaryBrep, PBrep, 0.001, LateralYMedialY, IntersectionPoints)
        '' join the CrossSection curves

        LateralYMedialY = Curve.JoinCurves(LateralYMedialY)


        Dim CSMedial As NurbsCurve
        Dim CSLateral As NurbsCurve

        If IsMedial Then

            ' A nonzero Level offsets the stored RF and LF curves within RFCoordinatePlane by
            ' Level, and only the first curve of each offset result is kept. A zero Level uses
            ' them unchanged.
            If (Me.Level = 0) = False Then
                ' Offset the curve
                CSMedial = CType(sBrariRex.Last.RF.Offset(Me.RFCoordinatePlane, Me.Level, 0.001, CurveOffsetCornerStyle.Sharp)(0), NurbsCurve)
                ''offset to the other side if the curve has moved the wrong way
                If (CSMedial.GetBoundingBox(True).Max.X > sBrariRex.Last.RF.GetBoundingBox(True).Max.X And Me.Level > 0) Or (CSMedial.GetBoundingBox(True).Max.X < sBrariRex.Last.RF.GetBoundingBox(True).Max.X And Me.Level < 0) Then
                    ' The side an offset goes to depends on the curve's direction, so the bounding
                    ' box is checked. With positive Level, the medial offset must not raise RF's
                    ' maximum X, and with negative Level it must not lower it. Example: RF max X
                    ' 40, Level 3, offset max X 43, so the offset is redone with -3.
                    CSMedial = CType(sBrariRex.Last.RF.Offset(Me.RFCoordinatePlane, -Me.Level, 0.001, CurveOffsetCornerStyle.Sharp)(0), NurbsCurve)
                End If

                ' The lateral test is the mirror image: positive Level must not lower LF's maximum
                ' X and negative Level must not raise it, otherwise -Level is used.
                CSLateral = CType(sBrariRex.Last.LF.Offset(Me.RFCoordinatePlane, Me.Level, 0.001, CurveOffsetCornerStyle.Sharp)(0), NurbsCurve)
                ''check lateral curve
                If (CSLateral.GetBoundingBox(True).Max.X < sBrariRex.Last.LF.GetBoundingBox(True).Max.X And Me.Level > 0) Or (CSLateral.GetBoundingBox(True).Max.X > sBrariRex.Last.LF.GetBoundingBox(True).Max.X And Me.Level < 0) Then
                    CSLateral = CType(sBrariRex.Last.LF.Offset(Me.RFCoordinatePlane, -Me.Level, 0.001, CurveOffsetCornerStyle.Sharp)(0), NurbsCurve)
                End If
            Else
                CSMedial = sBrariRex.Last.RF
                CSLateral = sBrariRex.Last.LF
            End If

        Else

            Dim LateralMedial As New List(Of Curve)
            ' Pieces of length 55 or less are dropped, but only when the cut gave more than one
            ' piece. If no piece is longer than 55, Nothing is returned.
            If LateralYMedialY.Length > 1 Then
                'create a list that saves the cs curve
                For i As Integer = 0 To (LateralYMedialY.Count - 1) Step 1

                    ' Example: pieces of length 120, 30 and 110 keep the first and third, so two
                    ' curves remain.
                    If LateralYMedialY(i).GetLength > 55 Then
                        LateralMedial.Add(LateralYMedialY(i))
                    End If
                Next
                If LateralMedial.Count = 0 Then
                    Return Nothing
                End If
                ' The array is shrunk to the kept count and refilled in order, so the kept pieces
                ' stay in their original relative order.
                Array.Resize(LateralYMedialY, LateralMedial.Count)
                For i As Integer = 0 To (LateralMedial.Count - 1) Step 1
                    LateralYMedialY(i) = LateralMedial(i)
                Next


            End If
            If LateralYMedialY.Length > 2 Then
                Dim GreaterCSCurves(0) As Curve
                ' More than two pieces are joined with a loose tolerance of 20 and only the first
                ' joined curve is kept. That curve then goes through the single-curve branch
                ' below.
                GreaterCSCurves(0) = Curve.JoinCurves(LateralYMedialY, 20)(0)
                LateralYMedialY = GreaterCSCurves

            End If

            If LateralYMedialY.Length > 1 Then
                ' With two curves, the first is medial when its start point has positive X,
                ' otherwise the second is. Example: a start X of 35 makes index 0 medial.
                If LateralYMedialY(0).PointAtStart.X > 0 Then
                    CSMedial = LateralYMedialY(0).ToNurbsCurve

                    CSLateral = LateralYMedialY(1).ToNurbsCurve
                Else
                    CSMedial = LateralYMedialY(1).ToNurbsCurve

                    CSLateral = LateralYMedialY(0).ToNurbsCurve


                End If
            Else
                '' for insole, which may contain only one curve
                ''split it into the left and right curve
                Dim TheLeftRightCurve As NurbsCurve = LateralYMedialY(0).ToNurbsCurve


                ' The single curve is split where it meets a 20 by 20 patch of the world XY plane
                ' centred on the origin. The code reads two pieces back, so the split must give at
                ' least two.
                Dim LeftRightBoundaryCurves As Curve() = TheLeftRightCurve.Split(Brep.TryConvertBrep(New PlaneSurface(Plane.WorldXY, New Interval(-10, 10), New Interval(-10, 10))), 0.001)
                ''check if the medial one is the right one
                If LeftRightBoundaryCurves(0).GetBoundingBox(True).Min.X > LeftRightBoundaryCurves(1).GetBoundingBox(True).Min.X Then
                    ' The piece whose bounding box has the greater minimum X becomes medial.
                    ' Example: minimum X of -5 against -40 makes piece 0 medial.
                    CSMedial = LeftRightBoundaryCurves(0).ToNurbsCurve

                    CSLateral = LeftRightBoundaryCurves(1).ToNurbsCurve
                Else
                    CSMedial = LeftRightBoundaryCurves(1).ToNurbsCurve

                    CSLateral = LeftRightBoundaryCurves(0).ToNurbsCurve


                End If

            End If

        End If

        ''make the plane align with medial and lateral point
        ''Find the most medial and lateral point

        Dim RearFootInterSection As CurveIntersections = Intersection.CurvePlane(CurrentLast.OutlineCurve, CSPlane, 0.001)
        ' The last's outline is cut by the section plane and only the first two intersection
        ' events are compared, so at least two must exist. The one with larger X becomes the
        ' medial edge point.
        Dim L1Medial As Point3d
        If RearFootInterSection(0).PointA.X > RearFootInterSection(1).PointA.X Then
            L1Medial = RearFootInterSection(0).PointA
        Else
            L1Medial = RearFootInterSection(1).PointA
        End If
        RearFootInterSection = Intersection.CurvePlane(CurrentLast.OutlineCurve, CSPlane, 0.001)
        Dim L1Lateral As Point3d
        ' The same cut is taken again and the event with the smaller X becomes the lateral edge
        ' point.
        If RearFootInterSection(0).PointA.X < RearFootInterSection(1).PointA.X Then
            L1Lateral = RearFootInterSection(0).PointA
        Else
            L1Lateral = RearFootInterSection(1).PointA
        End If
        ' The new X axis runs from the lateral point to the medial point, and the new Y axis is
        ' the plane normal crossed with it. The rebuilt plane keeps its origin and normal but
        ' turns to the line through the two widest points.
        Dim NewXCSLine As Vector3d = New Vector3d(L1Medial) - New Vector3d(L1Lateral)
        NewXCSLine.Unitize()
        Dim NewYCSVector As Vector3d = Vector3d.CrossProduct(CSPlane.Normal, NewXCSLine)
        NewXCSLine.Unitize()

        ''the center of the plane stays the same
        CSPlane = New Plane(CSPlane.Origin, NewXCSLine, NewYCSVector)

        ''the plane has rotated to the most medial and lateral point

        ''the depth of the cross section is calculated

        Dim MedialLateralLine As New Line(L1Medial, L1Lateral)
        ''find the point on the line closest to the center point
        Dim LineParameter As Double
        ' The old center is projected onto the medial–lateral line, then onto the rebuilt plane,
        ' then moved by DepthParameter plus Roll along the plane's Y axis. Example: DepthParameter
        ' -20 and Roll 5 move it 15 units along -Y.
        MedialLateralLine.ToNurbsCurve.ClosestPoint(CenterPoint, LineParameter)
        Dim NewCenterPoint As Point3d = MedialLateralLine.ToNurbsCurve.PointAt(LineParameter)
        NewCenterPoint = CSPlane.ClosestPoint(NewCenterPoint)
        Dim NewYvector As Vector3d = (DepthParameter + Roll) * CSPlane.YAxis
        CenterPoint = Point3d.Add(NewCenterPoint, NewYvector)
        If Not RearFootTwistMorph Is Nothing Then
            CenterPoint = RearFootTwistMorph.MorphPoint(CenterPoint)
        End If

        ' Edge heights are measured from the widest outline points along the plane's Y axis, with
        ' Roll added just as it is for the center.
        Dim NewYvector2 As Vector3d = (MedialHeight + Roll) * CSPlane.YAxis
        Dim MedialSinkPoint As Point3d = Point3d.Add(L1Medial, NewYvector2)

        If Not RearFootTwistMorph Is Nothing Then
            MedialSinkPoint = RearFootTwistMorph.MorphPoint(MedialSinkPoint)
        End If

        ' This plane passes through the sink point with the section's Y axis as its normal, so
        ' cutting the medial curve with it finds the boundary point at that height.
        Dim CuttingPlane As Plane = New Plane(MedialSinkPoint, CSPlane.YAxis)


        '' improve it with intersection 


        Dim IMedialInterSection As CurveIntersections = Intersection.CurvePlane(CSMedial, CuttingPlane, 0.001)
        ' CurvePlane returns Nothing when nothing is hit. When several events are found, only the
        ' first is used.
        If IMedialInterSection Is Nothing Then
            MsgBox("Cannot get the curve plane intersection, please make sure the CSMedial curve is on the plane of CSPlane before creating folder and tarnsofmcompare, you may need to check the selected prototype curve." & vbCrLf &
                   "set the planeerror to bigger value", MsgBoxStyle.OkOnly, "Error")
            Return Nothing

        End If

        Dim NewMedialPoint As New Point3d(0, 0, 0)
        NewMedialPoint = IMedialInterSection(0).PointA
        ' An X of exactly 0 is treated as a failed cut, and the method returns Nothing after a
        ' message.
        If NewMedialPoint.X = 0 Then
            ''medial / most left point plane cannot cut curve
            MsgBox("please check CSMedial intersection with medial point plane, if still, then use compare parametric/profile, and use makemeshwhich side different curve then orig cs" & vbCrLf &
          "" & vbCrLf &
          "Dim Output1 As String = parametris foam parameter output data. Note: the segmentation of the foam could make the result very small but close the these MC model)" & vbCrLf &
          "", MsgBoxStyle.OkOnly, "Error")
            Return Nothing
        End If

        NewYvector2 = (LateralHeight + Roll) * CSPlane.YAxis
        Dim LateralSinkPoint As Point3d = Point3d.Add(L1Lateral, NewYvector2)

        If Not RearFootTwistMorph Is Nothing Then
            LateralSinkPoint = RearFootTwistMorph.MorphPoint(LateralSinkPoint)
        End If

        Dim CuttingPlane2 As Plane = New Plane(LateralSinkPoint, CSPlane.YAxis)


        Dim ILateralInterSection As CurveIntersections = Intersection.CurvePlane(CSLateral, CuttingPlane2, 0.001)
        ' On failure, the boundary brep, the section patch and a 50 by 50 patch of the lateral
        ' cutting plane are added to the document for inspection before returning Nothing.
        If ILateralInterSection Is Nothing Then
            MsgBox("Cannot get the curve plane intersection, please make sure the CSLateral curve is on the plane of 2nd plane before creating folder and tarnsofmcompare, you may need to check the selected prototype curve." & vbCrLf &
                    "set the planeerror to bigger value", MsgBoxStyle.OkOnly, "Error")

            ''show the boundary and the cutting plane in the document
            sBrariRex.Doc.Objects.AddBrep(LastBoundaryBrep)
            sBrariRex.Doc.Objects.AddBrep(PBrep)

            Dim P As New PlaneSurface(CuttingPlane2, New Interval(-25, 25), New Interval(-25, 25))
            sBrariRex.Doc.Objects.AddSurface(P)

            Return Nothing
        End If

        Dim INewLateralPoint As New Point3d(0, 0, 0)
        INewLateralPoint = ILateralInterSection(0).PointA
        ' On this failure, the cutting-plane patch and the lateral boundary curve are added to the
        ' document before returning Nothing.
        If INewLateralPoint.X = 0 Then
            ''lateral point plane cannot cut curve
            MsgBox("Cannot get the curve plane intersection, please make sure the CSLateral curve is on the plane of 2nd plane before creating folder and tarnsofmcompare, you may need to check the selected prototype curve." & vbCrLf &
                    "set the planeerror to bigger value", MsgBoxStyle.OkOnly, "Error")
            Dim P2 As New PlaneSurface(CuttingPlane2, New Interval(-25, 25), New Interval(-25, 25))
            sBrariRex.Doc.Objects.AddSurface(P2)
            sBrariRex.Doc.Objects.AddCurve(CSLateral)
            Return Nothing
        End If

        ' For a transformed last, the two edge points go through the placement transform, or
        ' through the mirrored placement when Mirrored is True. CenterPoint and the direction
        ' vectors are not transformed here.
        If CurrentLast.IsTransformed Then
            If CurrentLast.Mirrored = False Then
                NewMedialPoint = CurrentLast.Placement.Xform * NewMedialPoint
                INewLateralPoint = CurrentLast.Placement.Xform * INewLateralPoint
            Else
                NewMedialPoint = CurrentLast.MirroredPlacement.Xform * NewMedialPoint
                INewLateralPoint = CurrentLast.MirroredPlacement.Xform * INewLateralPoint
            End If
        End If

        ' The medial end direction is the section X axis turned by MedialAngle about the plane
        ' normal, and the start direction at the center is the X axis itself. With a rear-foot
        ' morph, the start vector is morphed at CenterPoint and the end vector at the medial
        ' point.
        Dim CSVectorMedialMC As Vector3d = New Vector3d(CSPlane.XAxis)
        CSVectorMedialMC.Rotate(MedialAngle, CSPlane.ZAxis)
        Dim RightCSVectorMedial As Vector3d = CSPlane.XAxis
        If Not RearFootTwistMorph Is Nothing Then

            RightCSVectorMedial = SpaceMorphExtend.MorphExtendTempFixForeFootTwistMorftAbove30(RearFootTwistMorph, RightCSVectorMedial, CenterPoint)
            CSVectorMedialMC = SpaceMorphExtend.MorphExtendTempFixForeFootTwistMorftAbove30(RearFootTwistMorph, CSVectorMedialMC, NewMedialPoint)

        End If


        ''cross section medial curve
        Dim CSMedialCurveMC As NurbsCurve
        ' A tangent value of exactly zero selects the six-argument CreateCrossSectionCurve. Any
        ' other value uses the eight-argument form, which also takes the tangent and normal values
        ' and gets the unmorphed plane X axis as its start direction.
        If CSmCPTangent = 0.0 Then
            CSMedialCurveMC = CPM.CreateCrossSectionCurve(CenterPoint, NewMedialPoint, RightCSVectorMedial, CSVectorMedialMC, CSmCPInner, CSmCPOuter)
        Else
            CSMedialCurveMC = CPM.CreateCrossSectionCurve(CenterPoint, NewMedialPoint, CSPlane.XAxis, CSVectorMedialMC, CSmCPInner, CSmCPOuter, CSmCPTangent, CSmCPNormal)
        End If
        ''create cross section lateral curve 

        Dim CSVectorLateralMC As Vector3d = New Vector3d(CSPlane.XAxis)
        ' The lateral end direction is -X turned by -LateralAngle, the mirror image of the medial
        ' one. Example: both angles 0.5236 give plane directions (0.866, 0.5) medial and (-0.866,
        ' 0.5) lateral before morphing.
        CSVectorLateralMC.Reverse()
        CSVectorLateralMC.Rotate(-LateralAngle, CSPlane.ZAxis)
        Dim RightCSVectorLateral As Vector3d = CSPlane.XAxis
        RightCSVectorLateral.Reverse()

        If Not RearFootTwistMorph Is Nothing Then

            RightCSVectorLateral = SpaceMorphExtend.MorphExtendTempFixForeFootTwistMorftAbove30(RearFootTwistMorph, RightCSVectorLateral, CenterPoint)
            CSVectorLateralMC = SpaceMorphExtend.MorphExtendTempFixForeFootTwistMorftAbove30(RearFootTwistMorph, CSVectorLateralMC, INewLateralPoint)

        End If

        Dim CSLateralCurveMC As NurbsCurve
        ' The same zero-tangent rule chooses the form for the lateral half, using the lateral
        ' parameters and -X.
        If CSlCPTangent = 0.0 Then
            CSLateralCurveMC = CPM.CreateCrossSectionCurve(CenterPoint, INewLateralPoint, RightCSVectorLateral, CSVectorLateralMC, CSlCPInner, CSlCPOuter)
        Else
            CSLateralCurveMC = CPM.CreateCrossSectionCurve(CenterPoint, INewLateralPoint, -CSPlane.XAxis, CSVectorLateralMC, CSlCPInner, CSlCPOuter, CSlCPTangent, CSlCPNormal)
        End If


        ' Only the lateral half is reversed before the two halves are joined.
        CSLateralCurveMC.Reverse()

        Dim arr(1) As Rhino.Geometry.Curve
        arr(0) = CSMedialCurveMC
        arr(1) = CSLateralCurveMC

        ' Only the first result of JoinCurves is taken, so the halves must meet within the join
        ' tolerance for the result to hold both.
        Dim MCModelCurve As NurbsCurve = Curve.JoinCurves(arr)(0).ToNurbsCurve

        ''make the curve run in the x direction
        If MCModelCurve.PointAtStart.X > MCModelCurve.PointAtEnd.X Then
            MCModelCurve.Reverse()
        End If

        Return MCModelCurve

    End Function
    ''' <summary>
    ''' Works without Roll, morphs, length filtering, plane realignment or the placement transform,
    ''' cutting with BrepPlane directly. It handles left lasts by swapping the medial and lateral
    ''' choices and mirroring the end directions when IsLeft is True. Every failure returns Nothing
    ''' without a message, and CenterPoint is updated as in the main method.
    ''' </summary>
    Public Function DesignCrossSectionCurveBeforeRemovingSeparateLRTreatment(ByRef DepthParameter As Double, ByRef CenterPoint As Point3d, ByVal CSmCPInner As Double, ByVal CSmCPOuter As Double, ByVal CSlCPInner As Double, ByVal CSlCPOuter As Double, CSmCPTangent As Double, CSmCPNormal As Double, CSlCPTangent As Double, CSlCPNormal As Double, ByVal MedialAngle As Double, ByVal LateralAngle As Double, ByVal MedialHeight As Double, ByVal LateralHeight As Double, ByVal CSPlane As Plane, ByVal LastBoundaryBrep As Brep) As NurbsCurve
        Dim CurrentLast As Last = sBrariRex.Last
        Dim LateralYMedialY As Curve()
        Dim IntersectionPoints As Point3d() = Nothing
        '' cut plane boundary and get medial and lateral curve
        Intersection.BrepPlane(LastBoundaryBrep, CSPlane, 0.001, LateralYMedialY, IntersectionPoints)

        Dim CSMedial As NurbsCurve
        Dim CSLateral As NurbsCurve


        ' On RFCoordinatePlane a right last takes RF as medial and LF as lateral, and a left last
        ' swaps them.
        If CSPlane = Me.RFCoordinatePlane Then
            If sBrariRex.Last.IsLeft = False Then
                CSMedial = sBrariRex.Last.RF
                CSLateral = sBrariRex.Last.LF
            Else
                CSMedial = sBrariRex.Last.LF
                CSLateral = sBrariRex.Last.RF
            End If
        Else
            ' More than two cut pieces are joined with tolerance 20, and only the first joined
            ' curve is kept.
            If LateralYMedialY.Length > 2 Then
                Dim GreaterCSCurves(0) As Curve
                GreaterCSCurves(0) = Curve.JoinCurves(LateralYMedialY, 20)(0)
                LateralYMedialY = GreaterCSCurves
            End If

            If LateralYMedialY.Length > 1 Then
                If sBrariRex.Last.IsLeft = False Then
                    ' For a right last, the curve starting at positive X is medial; for a left
                    ' last it is lateral. CType is a direct cast, so each cut curve must already
                    ' be a NurbsCurve.
                    If LateralYMedialY(0).PointAtStart.X > 0 Then
                        CSMedial = CType(LateralYMedialY(0), NurbsCurve)
                        CSLateral = CType(LateralYMedialY(1), NurbsCurve)
                    Else
                        CSMedial = CType(LateralYMedialY(1), NurbsCurve)
                        CSLateral = CType(LateralYMedialY(0), NurbsCurve)
                    End If
                Else
                    If LateralYMedialY(0).PointAtStart.X > 0 Then
                        CSMedial = CType(LateralYMedialY(1), NurbsCurve)
                        CSLateral = CType(LateralYMedialY(0), NurbsCurve)
                    Else
                        CSMedial = CType(LateralYMedialY(0), NurbsCurve)
                        CSLateral = CType(LateralYMedialY(1), NurbsCurve)
                    End If
                End If
            Else

                ''split the single curve into the left and right curve
                Dim TheLeftRightCurve As NurbsCurve = LateralYMedialY(0).ToNurbsCurve


                Dim LeftRightBoundaryCurves As Curve() = TheLeftRightCurve.Split(Brep.TryConvertBrep(New PlaneSurface(Plane.WorldXY, New Interval(-10, 10), New Interval(-10, 10))), 0.001)
                ''check if the medial one is the right one
                If sBrariRex.Last.IsLeft = False Then
                    ' After the split, the piece with the greater minimum X is medial for a right
                    ' last and lateral for a left last.
                    If LeftRightBoundaryCurves(0).GetBoundingBox(True).Min.X > LeftRightBoundaryCurves(1).GetBoundingBox(True).Min.X Then
                        CSMedial = CType(LeftRightBoundaryCurves(0), NurbsCurve)
                        CSLateral = CType(LeftRightBoundaryCurves(1), NurbsCurve)
                    Else
                        CSMedial = CType(LeftRightBoundaryCurves(1), NurbsCurve)
                        CSLateral = CType(LeftRightBoundaryCurves(0), NurbsCurve)
                    End If
                Else
                    If LeftRightBoundaryCurves(0).GetBoundingBox(True).Min.X > LeftRightBoundaryCurves(1).GetBoundingBox(True).Min.X Then
                        CSMedial = CType(LeftRightBoundaryCurves(1), NurbsCurve)
                        CSLateral = CType(LeftRightBoundaryCurves(0), NurbsCurve)
                    Else
                        CSMedial = CType(LeftRightBoundaryCurves(0), NurbsCurve)
                        CSLateral = CType(LeftRightBoundaryCurves(1), NurbsCurve)
                    End If
                End If
            End If
        End If


        ''Find the most medial and lateral point

        Dim RearFootInterSection As CurveIntersections = Intersection.CurvePlane(CurrentLast.OutlineCurve, CSPlane, 0.001)
        Dim L1Medial As Point3d
        ' For a right last the larger-X outline point is medial, for a left last the smaller-X
        ' one. The lateral choice below mirrors this.
        If RearFootInterSection(0).PointA.X > RearFootInterSection(1).PointA.X Then
            If sBrariRex.Last.IsLeft = False Then
                L1Medial = RearFootInterSection(0).PointA
            Else
                L1Medial = RearFootInterSection(1).PointA
            End If
        Else
            If sBrariRex.Last.IsLeft = False Then
                L1Medial = RearFootInterSection(1).PointA
            Else
                L1Medial = RearFootInterSection(0).PointA
            End If
        End If
        RearFootInterSection = Intersection.CurvePlane(CurrentLast.OutlineCurve, CSPlane, 0.001)
        Dim L1Lateral As Point3d
        If RearFootInterSection(0).PointA.X < RearFootInterSection(1).PointA.X Then
            If sBrariRex.Last.IsLeft = False Then
                L1Lateral = RearFootInterSection(0).PointA
            Else
                L1Lateral = RearFootInterSection(1).PointA
            End If
        Else
            If sBrariRex.Last.IsLeft = False Then
                L1Lateral = RearFootInterSection(1).PointA
            Else
                L1Lateral = RearFootInterSection(0).PointA
            End If
        End If


        ' The center and both edge points are found in the unrotated section plane, using only
        ' DepthParameter, MedialHeight and LateralHeight as offsets along its Y axis.
        Dim MedialLateralLine As New Line(L1Medial, L1Lateral)
        ''find the point on the line closest to the center point
        Dim LineParameter As Double
        MedialLateralLine.ToNurbsCurve.ClosestPoint(CenterPoint, LineParameter)
        Dim NewCenterPoint As Point3d = MedialLateralLine.ToNurbsCurve.PointAt(LineParameter)
        NewCenterPoint = CSPlane.ClosestPoint(NewCenterPoint)
        Dim NewYvector As Vector3d = DepthParameter * CSPlane.YAxis
        CenterPoint = Point3d.Add(NewCenterPoint, NewYvector)
        Dim NewYvector2 As Vector3d = MedialHeight * CSPlane.YAxis

        Dim MedialSinkPoint As Point3d = Point3d.Add(L1Medial, NewYvector2)

        Dim CuttingPlane As Plane = New Plane(MedialSinkPoint, CSPlane.YAxis)

        '' improve it with intersection 


        Dim IMedialInterSection As CurveIntersections = Intersection.CurvePlane(CSMedial, CuttingPlane, 0.001)
        If IMedialInterSection Is Nothing Then
            Return Nothing

        End If

        Dim NewMedialPoint As New Point3d(0, 0, 0)
        NewMedialPoint = IMedialInterSection(0).PointA
        If NewMedialPoint.X = 0 Then
            ''medial / most left point plane cannot cut curve
            Return Nothing
        End If

        NewYvector2 = LateralHeight * CSPlane.YAxis
        Dim LateralSinkPoint As Point3d = Point3d.Add(L1Lateral, NewYvector2)

        Dim CuttingPlane2 As Plane = New Plane(LateralSinkPoint, CSPlane.YAxis)


        Dim ILateralInterSection As CurveIntersections = Intersection.CurvePlane(CSLateral, CuttingPlane2, 0.001)
        If ILateralInterSection Is Nothing Then
            Return Nothing
        End If

        Dim INewLateralPoint As New Point3d(0, 0, 0)
        INewLateralPoint = ILateralInterSection(0).PointA
        If INewLateralPoint.X = 0 Then
            ''lateral point plane cannot cut curve
            Return Nothing
        End If

        ''create cross section medial curve
        Dim CSVectorMedial As Vector3d = New Vector3d(CSPlane.XAxis)

        ' A left last starts the medial half along -X and turns its end direction by -MedialAngle
        ' from -X. A right last uses +X and +MedialAngle.
        If sBrariRex.Last.IsLeft Then
            CSVectorMedial.Reverse()
            CSVectorMedial.Rotate(-MedialAngle, CSPlane.ZAxis)
        Else
            CSVectorMedial.Rotate(MedialAngle, CSPlane.ZAxis)
        End If

        Dim RightCSVectorMedial As Vector3d = CSPlane.XAxis
        If sBrariRex.Last.IsLeft Then RightCSVectorMedial.Reverse()

        Dim CSMedialCurveMC As NurbsCurve = CPM.CreateCrossSectionCurve(CenterPoint, NewMedialPoint, RightCSVectorMedial, CSVectorMedial, CSmCPInner, CSmCPOuter)

        ''create cross section lateral curve

        Dim CSVectorLateral As Vector3d = New Vector3d(CSPlane.XAxis)

        ' The lateral directions mirror the medial ones: a right last uses -X and -LateralAngle,
        ' and a left last uses +X and +LateralAngle.
        If sBrariRex.Last.IsLeft = False Then
            CSVectorLateral.Reverse()
            CSVectorLateral.Rotate(-LateralAngle, CSPlane.ZAxis)
        Else
            CSVectorLateral.Rotate(LateralAngle, CSPlane.ZAxis)
        End If


        Dim RightCSVectorLateral As Vector3d = CSPlane.XAxis
        If sBrariRex.Last.IsLeft = False Then RightCSVectorLateral.Reverse()


        Dim CSLateralCurveMC As NurbsCurve = CPM.CreateCrossSectionCurve(CenterPoint, INewLateralPoint, RightCSVectorLateral, CSVectorLateral, CSlCPInner, CSlCPOuter)

        CSLateralCurveMC.Reverse()


        Dim arr(1) As Rhino.Geometry.Curve
        arr(0) = CSMedialCurveMC
        arr(1) = CSLateralCurveMC

        ' The first joined result is returned as it is, without being turned to run along
        ' increasing X.
        Dim CSCurvesAfterCut As NurbsCurve = Curve.JoinCurves(arr)(0).ToNurbsCurve

        Return CSCurvesAfterCut

    End Function
#End Region
End Class
