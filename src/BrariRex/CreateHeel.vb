' Builds a solid heel for the current insole and adds it to the Rhino document as a brep.
' RunCommand checks the insole and ribbon state through helper functions, then sets up a plane
' near the end of the insole centre line and two transforms between that plane and the world YZ
' plane. Construction curves are drawn in plain coordinates and moved into place with those
' transforms. Planar sections of the heel and shoe breps feed two network surfaces, which are
' capped, joined, trimmed by an extruded heel surface and joined again. Sizes are the shoe length
' or width times factors read from DataTables, so the result scales with the shoe.
#Region "Imports"
Imports BrariRex.Info
Imports BrariRex.Insole
Imports BrariRex.Geometries
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Commands
Imports Rhino.Input
Imports System.Drawing
Imports Rhino.Input.Custom
Imports System.Windows.Forms.Cursor
Imports System.Windows.Forms
#End Region
Namespace BrariRex

''' <summary>
''' Rhino identifies a command by this Guid, so it must stay fixed for the command to keep its
''' identity across sessions.
''' </summary>
<System.Runtime.InteropServices.Guid("22d34b0e-b373-45fc-ab68-f29111dc63aa")> _
Public Class CreateHeel
    Inherits Rhino.Commands.Command

    ''' <summary>
    ''' Set by the constructor, so Instance returns the last CreateHeel constructed, or Nothing
    ''' before any exists.
    ''' </summary>
    Private Shared m_instance As CreateHeel
    Public Sub New()
        m_instance = Me
    End Sub

    Public Shared ReadOnly Property Instance() As CreateHeel
        Get
            Return m_instance
        End Get
    End Property

    ''' <summary>
    ''' The name under which the command is run from the Rhino command line.
    ''' </summary>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return ("Quw")
        End Get
    End Property

    ''' <summary>
    ''' Returns Failure when the insole check or the time-out check fails. Otherwise it adds one
    ''' brep and returns Success. Every intersection, split and join below reads index 0 or 1 of its
    ''' result, so each step needs at least that many pieces and throws if there are fewer.
    ''' </summary>
    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
        ' With no insole, the insole object is cleared before failing, so no stale state is left
        ' for the next run.
        If InsoleExist(ObjInsoleRead()) = False Then
            ObjInsoleClear(ObjInsoleRead())
            Return Result.Failure

        Else
            ' A non-zero result from ObjFSExist for "Ref" ends the command here, before the ribbon
            ' is touched or any geometry is built.
            If ObjFSExist(ObjFSTable(ObjInsoleRead()), "Ref", False) <> 0 Then Exit Function

            'Ribbon
            SetEnableInsole(ObjInsoleRead(), False)
            ' The ribbon changes are made before the time-out check, so they stay in place even
            ' when the command then fails.
            UseInsole(RibbonOf(ObjInsoleRead().m_UserControl), True)

            ' A time-out shows a message box and fails without adding anything to the document.
            If TimeOut(ObjFSRead(ObjInsoleRead())) Then
                MsgBox("Time-Out_Quw", 0, "Open-Shoe CAD")
                Return Result.Failure
            End If
            '_____________________________________________________________________________________________________

            Dim VY As Vector3d = Vector3d.YAxis
            ' VY and VX are the world Y and X axes turned about Z by minus FSRotation. Rotate
            ' takes radians. With a rotation of 0 they stay equal to world Y and X.
            VY.Rotate(-FSRotation(FS(ObjInsoleRead())), Vector3d.ZAxis)
            Dim VX As Vector3d = Vector3d.XAxis
            VX.Rotate(-FSRotation(FS(ObjInsoleRead())), Vector3d.ZAxis)
            ' Offset along X from the centre-line end, proportional to shoe length, so the heel
            ' plane moves with the size of the shoe.
            Dim FSCenter As Double = ShoeLength(Shoe(ObjInsoleRead())) * DataTables.GetDouble(92)
            ' The plane's X axis is VY and its Y axis is VX, so its normal is VY × VX, which
            ' points along negative world Z.
            Dim plnHeel As New Plane(New Point3d(FSCenterLine(FS(ObjInsoleRead())).PointAtEnd.X + FSCenter, DataTables.GetDouble(13), DataTables.GetDouble(13)), VY, VX)
            ' PlaneToPlane maps the first frame onto the second. Under xfFStoX the plnHeel origin
            ' goes to the world origin, VY goes to world Y and VX goes to world Z. xfXtoFs is the
            ' reverse mapping.
            Dim xfFStoX As Transform = Transform.PlaneToPlane(plnHeel, Plane.WorldYZ)
            Dim xfXtoFs As Transform = Transform.PlaneToPlane(Plane.WorldYZ, plnHeel)
            ' The X coordinate that is shared by heelMiddle, heelFixH and the two guide lines.
            Dim plnYSize As Double = ShoeLength(Shoe(ObjInsoleRead())) * DataTables.GetDouble(33)

            Dim heelMiddle As Curve = New Line(plnYSize, -ShoeWidth(Shoe(ObjInsoleRead())), DataTables.GetDouble(13), plnYSize, ShoeWidth(Shoe(ObjInsoleRead())), DataTables.GetDouble(13)).ToNurbsCurve
            heelMiddle.Transform(xfXtoFs)

            ' A segment parallel to Z that is carried by xfFStoX so it can be intersected with the
            ' heel brep.
            Dim heelPath As Curve = New Line(ShoeLength(Shoe(ObjInsoleRead())) * DataTables.GetDouble(2), DataTables.GetDouble(13), DataTables.GetDouble(13), ShoeLength(Shoe(ObjInsoleRead())) * DataTables.GetDouble(2), DataTables.GetDouble(13), DataTables.GetDouble(20)).ToNurbsCurve
            heelPath.Transform(xfFStoX)

            Dim heelSection As Point3d
            Dim resultPoints() As Point3d
            ' Only the first hit is used, so the path must cross the heel brep at least once.
            Call Rhino.Geometry.Intersect.Intersection.CurveBrep(heelPath, HeelBrep(FS(ObjInsoleRead())), DataTables.GetDouble(16), Nothing, resultPoints)
            heelSection = resultPoints(0)
            ' The hit is carried back by the reverse transform, into the frame where the profile
            ' curve is drawn.
            heelSection.Transform(xfXtoFs)
            Dim heelFixH As Point3d = New Point3d(plnYSize, DataTables.GetDouble(13), DataTables.GetDouble(13))
            Dim heelFixT As Vector3d = Vector3d.ZAxis
            ' Vector3d.Rotate works in place and in radians. Tilting Z about X gives the start
            ' direction of the profile.
            heelFixT.Rotate(DataTables.GetDouble(93), Vector3d.XAxis)
            Dim railVector As Vector3d = Vector3d.ZAxis
            ' The end direction angle is table factor 94 plus HeelAngle, scaled by the ratio of
            ' factors 31 and 32 before it is applied as a rotation about X.
            railVector.Rotate((DataTables.GetDouble(94) + HeelAngle(FS(ObjInsoleRead()))) * DataTables.GetDouble(31) / DataTables.GetDouble(32), Vector3d.XAxis)
            Dim heelCurve As NurbsCurve = CreateBlendCurve(heelFixH, heelSection, heelFixT, railVector, DataTables.GetDouble(95), DataTables.GetDouble(38))
            ' The profile is extended smoothly at both ends by a length proportional to the shoe,
            ' so the sheet extruded from it is longer than the span between heelFixH and
            ' heelSection.
            heelCurve = heelCurve.Extend(CurveEnd.Both, ShoeLength(Shoe(ObjInsoleRead())) * DataTables.GetDouble(15), CurveExtensionStyle.Smooth).ToNurbsCurve

            ' The profile is swept along Y by width times factor 5 and then shifted along minus Y
            ' by width times factor 1. The sheet's Y range therefore depends on both factors
            ' before xfFStoX moves it into place.
            Dim heelSurface As Surface = Surface.CreateExtrusion(heelCurve, New Vector3d(DataTables.GetDouble(13), ShoeWidth(Shoe(ObjInsoleRead())) * DataTables.GetDouble(5), DataTables.GetDouble(13)))
            heelSurface.Translate(New Vector3d(DataTables.GetDouble(13), -ShoeWidth(Shoe(ObjInsoleRead())) * DataTables.GetDouble(1), DataTables.GetDouble(13)))
            heelSurface.Transform(xfFStoX)

            ' The two guides mirror each other in Y about plnYSize. A Line built from a point, a
            ' direction and a length runs exactly length times factor 8, whatever the size of the
            ' direction vector.
            Dim guideCenter1 As Curve = New Line(New Point3d(plnYSize, ShoeWidth(Shoe(ObjInsoleRead())) * DataTables.GetDouble(14), DataTables.GetDouble(13)), New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), ShoeLength(Shoe(ObjInsoleRead())) * DataTables.GetDouble(8)).ToNurbsCurve
            Dim guideCenter2 As Curve = New Line(New Point3d(plnYSize, -ShoeWidth(Shoe(ObjInsoleRead())) * DataTables.GetDouble(14), DataTables.GetDouble(13)), New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), ShoeLength(Shoe(ObjInsoleRead())) * DataTables.GetDouble(8)).ToNurbsCurve
            ' The two blends link the origin to the far end of each guide, so with the guides they
            ' form one chain for JoinCurves.
            Dim heelTrans As Curve = CreateBlendCurve(Point3d.Origin, _
                                                      guideCenter1.PointAtEnd, Vector3d.XAxis, Vector3d.YAxis, _
                                                      DataTables.GetDouble(61), DataTables.GetDouble(61))
            Dim footTrans1 As Curve = CreateBlendCurve(Point3d.Origin, _
                                                       guideCenter2.PointAtEnd, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(27), DataTables.GetDouble(13)), Vector3d.YAxis, _
                                                       DataTables.GetDouble(61), DataTables.GetDouble(61))

            ' All four curves get the same transform, so their shared endpoints still meet and the
            ' join below still connects them.
            guideCenter1.Transform(xfFStoX)
            guideCenter2.Transform(xfFStoX)
            heelTrans.Transform(xfFStoX)
            footTrans1.Transform(xfFStoX)

            Dim tmpList(3) As Curve
            tmpList(0) = guideCenter1
            tmpList(1) = guideCenter2
            tmpList(2) = heelTrans
            tmpList(3) = footTrans1
            ' Only the first joined curve is kept, so the four pieces must join into a single
            ' curve.
            Dim guide As NurbsCurve = Curve.JoinCurves(tmpList)(0).ToNurbsCurve
            ' The third point shares X and Y with the first guide start, so the plane is vertical
            ' and runs through both guide starts.
            Dim planeVar As New Plane(guideCenter1.PointAtStart, guideCenter2.PointAtStart, New Point3d(guideCenter1.PointAtStart.X, guideCenter1.PointAtStart.Y, DataTables.GetDouble(0)))
            ' The outline is cut by a finite planar surface sized by factors 11 and 12, and the
            ' shorter of the first two pieces is kept. For example, lengths 40 and 180 keep piece
            ' 0.
            Dim heelSurfaceFrame() As Curve = FSOutline(FS(ObjInsoleRead())).Split(New Rhino.Geometry.PlaneSurface(planeVar, New Rhino.Geometry.Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)), New Rhino.Geometry.Interval(DataTables.GetDouble(11), DataTables.GetDouble(12))).ToBrep, DataTables.GetDouble(16))
            Dim heelFrameLengthCut1 As NurbsCurve
            If heelSurfaceFrame(0).GetLength < heelSurfaceFrame(1).GetLength Then
                heelFrameLengthCut1 = CType(heelSurfaceFrame(0), NurbsCurve)
            Else
                heelFrameLengthCut1 = CType(heelSurfaceFrame(1), NurbsCurve)
            End If
            ' The length cut is oriented so its Y grows from start to end. The later planes and
            ' point pins rely on this order.
            If heelFrameLengthCut1.PointAtStart.Y > heelFrameLengthCut1.PointAtEnd.Y Then heelFrameLengthCut1.Reverse()
            planeVar = New Plane(heelFrameLengthCut1.PointAtStart, heelFrameLengthCut1.PointAtEnd, New Point3d(heelFrameLengthCut1.PointAtStart.X, heelFrameLengthCut1.PointAtStart.Y, DataTables.GetDouble(0)))
            Dim sectionCurves() As Curve
            Call Rhino.Geometry.Intersect.Intersection.BrepPlane(HeelBrep(FS(ObjInsoleRead())), planeVar, DataTables.GetDouble(16), sectionCurves, Nothing)
            Dim heelFrameHeightCut1 As NurbsCurve = sectionCurves(0).ToNurbsCurve
            ' Rebuild(5, 3) leaves 5 control points, indices 0 to 4. Pinning index 4 and index 0
            ' to the length cut's ends makes both curves share endpoints, so JoinCurves can close
            ' them into heelCut1.
            If heelFrameHeightCut1.PointAtStart.Y < heelFrameHeightCut1.PointAtEnd.Y Then heelFrameHeightCut1.Reverse()
            heelFrameHeightCut1 = heelFrameHeightCut1.Rebuild(5, 3, False).ToNurbsCurve
            heelFrameHeightCut1.Points.SetPoint(heelFrameHeightCut1.Points.Count - 1, heelFrameLengthCut1.PointAtEnd)
            heelFrameHeightCut1.Points.SetPoint(0, heelFrameLengthCut1.PointAtStart)

            Dim heelCut1 As NurbsCurve = Curve.JoinCurves(New Curve() {heelFrameHeightCut1, heelFrameLengthCut1})(0).ToNurbsCurve

            ' Plane(origin, normal) gives a plane normal to VY at a fraction of the length cut's
            ' start X. Its heel section becomes a width cut.
            planeVar = New Plane(New Point3d(heelFrameLengthCut1.PointAtStart.X * DataTables.GetDouble(3), DataTables.GetDouble(13), DataTables.GetDouble(13)), VY)
            Call Rhino.Geometry.Intersect.Intersection.BrepPlane(HeelBrep(FS(ObjInsoleRead())), planeVar, DataTables.GetDouble(16), sectionCurves, Nothing)
            Dim heelFrameWidthCut1 As NurbsCurve = sectionCurves(0).ToNurbsCurve
            ' The length cut must cross this plane at least twice. The hit with the larger Y
            ' becomes the back point and the other becomes the front point.
            Dim planeHits As Rhino.Geometry.Intersect.CurveIntersections = Rhino.Geometry.Intersect.Intersection.CurvePlane(heelFrameLengthCut1, planeVar, DataTables.GetDouble(16))
            Dim heelFrameWidthFrameBackBtm As Point3d
            Dim heelFrameWidthFrameFrontBtm As Point3d
            If planeHits(0).PointA.Y > planeHits(1).PointA.Y Then
                heelFrameWidthFrameBackBtm = planeHits(0).PointA
                heelFrameWidthFrameFrontBtm = planeHits(1).PointA
            Else
                heelFrameWidthFrameBackBtm = planeHits(1).PointA
                heelFrameWidthFrameFrontBtm = planeHits(0).PointA
            End If
            If heelFrameWidthCut1.PointAtStart.Y < heelFrameWidthCut1.PointAtEnd.Y Then heelFrameWidthCut1.Reverse()
            heelFrameWidthCut1 = heelFrameWidthCut1.Rebuild(5, 3, False).ToNurbsCurve
            ' The index comes from heelFrameHeightCut1, but both curves were rebuilt to 5 points,
            ' so it is 4 for each and pins this curve's end.
            heelFrameWidthCut1.Points.SetPoint(heelFrameHeightCut1.Points.Count - 1, heelFrameWidthFrameBackBtm)
            heelFrameWidthCut1.Points.SetPoint(0, heelFrameWidthFrameFrontBtm)

            ' The same steps as the first width cut, at a second fraction of the start X.
            planeVar = New Plane(New Point3d(heelFrameLengthCut1.PointAtStart.X * DataTables.GetDouble(7), DataTables.GetDouble(13), DataTables.GetDouble(13)), VY)
            Call Rhino.Geometry.Intersect.Intersection.BrepPlane(HeelBrep(FS(ObjInsoleRead())), planeVar, DataTables.GetDouble(16), sectionCurves, Nothing)
            Dim heelFrameWidthCut2 As NurbsCurve = sectionCurves(0).ToNurbsCurve
            planeHits = Rhino.Geometry.Intersect.Intersection.CurvePlane(heelFrameLengthCut1, planeVar, DataTables.GetDouble(16))
            If planeHits(0).PointA.Y > planeHits(1).PointA.Y Then
                heelFrameWidthFrameBackBtm = planeHits(0).PointA
                heelFrameWidthFrameFrontBtm = planeHits(1).PointA
            Else
                heelFrameWidthFrameBackBtm = planeHits(1).PointA
                heelFrameWidthFrameFrontBtm = planeHits(0).PointA
            End If
            If heelFrameWidthCut2.PointAtStart.Y < heelFrameWidthCut2.PointAtEnd.Y Then heelFrameWidthCut2.Reverse()
            heelFrameWidthCut2 = heelFrameWidthCut2.Rebuild(5, 3, False).ToNurbsCurve
            heelFrameWidthCut2.Points.SetPoint(heelFrameHeightCut1.Points.Count - 1, heelFrameWidthFrameBackBtm)
            heelFrameWidthCut2.Points.SetPoint(0, heelFrameWidthFrameFrontBtm)

            ' Splitting at a third fraction must give at least three segments, because the network
            ' takes pieces 0 to 2.
            Dim planeSplit As New Plane(New Point3d(heelFrameLengthCut1.PointAtStart.X * DataTables.GetDouble(2), DataTables.GetDouble(13), DataTables.GetDouble(13)), VY)
            Dim guideSegments() As Curve = heelFrameLengthCut1.Split(New Rhino.Geometry.PlaneSurface(planeSplit, New Rhino.Geometry.Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)), New Rhino.Geometry.Interval(DataTables.GetDouble(11), DataTables.GetDouble(12))).ToBrep, DataTables.GetDouble(16))
            ' The three segments, the height cut and both width cuts form the network. The angle
            ' tolerance is the document's model angle tolerance in radians.
            Dim heelFrameBrep As Brep = Brep.CreateFromSurface(NurbsSurface.CreateNetworkSurface(New Curve() {guideSegments(0), guideSegments(1), guideSegments(2), heelFrameHeightCut1, heelFrameWidthCut1, heelFrameWidthCut2}, 1, DataTables.GetDouble(96), DataTables.GetDouble(96), doc.ModelAngleToleranceRadians, 0))

            Dim heelFrameBase As Point3d = guideCenter1.PointAtStart
            Dim heelFrameTop As Point3d = guideCenter2.PointAtStart
            planeVar = New Plane(heelFrameBase, heelFrameTop, New Point3d(heelFrameBase.X, heelFrameBase.Y, DataTables.GetDouble(0)))
            ' Each shoe section is turned to start at its higher Z. The section whose end has the
            ' larger Y becomes cut 1.
            Call Rhino.Geometry.Intersect.Intersection.BrepPlane(ShoeBrep(FS(ObjInsoleRead())), planeVar, DataTables.GetDouble(16), sectionCurves, Nothing)
            For Each sectionCurve As Curve In sectionCurves
                If sectionCurve.PointAtEnd.Z > sectionCurve.PointAtStart.Z Then sectionCurve.Reverse()
            Next
            Dim footFrameLengthCut1 As NurbsCurve
            Dim footFrameLengthCut2 As NurbsCurve
            If sectionCurves(0).PointAtEnd.Y > sectionCurves(1).PointAtEnd.Y Then
                footFrameLengthCut1 = CType(sectionCurves(0), NurbsCurve)
                footFrameLengthCut2 = CType(sectionCurves(1), NurbsCurve)
            Else
                footFrameLengthCut1 = CType(sectionCurves(1), NurbsCurve)
                footFrameLengthCut2 = CType(sectionCurves(0), NurbsCurve)
            End If
            ' Where the insole outline crosses the same plane: planeA is the crossing with the
            ' larger Y and planeB the one with the smaller.
            planeHits = Rhino.Geometry.Intersect.Intersection.CurvePlane(FSOutline(FS(ObjInsoleRead())), planeVar, DataTables.GetDouble(16))
            Dim planeA As Point3d
            Dim planeB As Point3d
            If planeHits(0).PointA.Y > planeHits(1).PointA.Y Then
                planeA = planeHits(0).PointA
                planeB = planeHits(1).PointA
            Else
                planeB = planeHits(0).PointA
                planeA = planeHits(1).PointA
            End If
            ' The start tangents are world Z tilted about VY by factor 97 on one side and factor
            ' 93 on the other. Each end tangent is the start tangent of the matching shoe section.
            heelFixT = Vector3d.ZAxis
            heelFixT.Rotate(DataTables.GetDouble(97), VY)
            Dim guideCut1 As NurbsCurve = CreateBlendCurve(heelFrameBase, planeA, heelFixT, footFrameLengthCut1.TangentAtStart, DataTables.GetDouble(94), DataTables.GetDouble(24))
            heelFixT = Vector3d.ZAxis
            heelFixT.Rotate(DataTables.GetDouble(93), VY)
            Dim guideCut2 As NurbsCurve = CreateBlendCurve(heelFrameTop, planeB, heelFixT, footFrameLengthCut2.TangentAtStart, DataTables.GetDouble(94), DataTables.GetDouble(24))

            ' Second station, at fraction factor 28 along each guide. The section, sort and blend
            ' steps repeat the first station.
            Dim footFrameLengthPlaneTop As Point3d = guideCenter1.PointAtLength(guideCenter1.GetLength * DataTables.GetDouble(28))
            Dim footFrameLengthPlaneHeight As Point3d = guideCenter2.PointAtLength(guideCenter2.GetLength * DataTables.GetDouble(28))
            planeVar = New Plane(footFrameLengthPlaneTop, footFrameLengthPlaneHeight, New Point3d(footFrameLengthPlaneTop.X, footFrameLengthPlaneTop.Y, DataTables.GetDouble(0)))
            Call Rhino.Geometry.Intersect.Intersection.BrepPlane(ShoeBrep(FS(ObjInsoleRead())), planeVar, DataTables.GetDouble(16), sectionCurves, Nothing)
            For Each sectionCurve As Curve In sectionCurves
                If sectionCurve.PointAtEnd.Z > sectionCurve.PointAtStart.Z Then sectionCurve.Reverse()
            Next
            Dim footFrameHeightCut1 As NurbsCurve
            Dim footFrameHeightCut2 As NurbsCurve
            If sectionCurves(0).PointAtEnd.Y > sectionCurves(1).PointAtEnd.Y Then
                footFrameHeightCut1 = CType(sectionCurves(0), NurbsCurve)
                footFrameHeightCut2 = CType(sectionCurves(1), NurbsCurve)
            Else
                footFrameHeightCut1 = CType(sectionCurves(1), NurbsCurve)
                footFrameHeightCut2 = CType(sectionCurves(0), NurbsCurve)
            End If
            planeHits = Rhino.Geometry.Intersect.Intersection.CurvePlane(FSOutline(FS(ObjInsoleRead())), planeVar, DataTables.GetDouble(16))
            If planeHits(0).PointA.Y > planeHits(1).PointA.Y Then
                planeA = planeHits(0).PointA
                planeB = planeHits(1).PointA
            Else
                planeB = planeHits(0).PointA
                planeA = planeHits(1).PointA
            End If
            heelFixT = Vector3d.ZAxis
            heelFixT.Rotate(DataTables.GetDouble(97), VY)
            Dim frame As NurbsCurve = CreateBlendCurve(footFrameLengthPlaneTop, planeA, heelFixT, footFrameHeightCut1.TangentAtStart, DataTables.GetDouble(94), DataTables.GetDouble(24))
            heelFixT = Vector3d.ZAxis
            heelFixT.Rotate(DataTables.GetDouble(93), VY)
            Dim frameTop As NurbsCurve = CreateBlendCurve(footFrameLengthPlaneHeight, planeB, heelFixT, footFrameHeightCut2.TangentAtStart, DataTables.GetDouble(94), DataTables.GetDouble(24))

            ' Third station, at the far ends of both guides, built the same way.
            Dim footFrameLengthPlaneBase As Point3d = guideCenter1.PointAtEnd
            Dim footFrameLengthPlaneHeight2 As Point3d = guideCenter2.PointAtEnd
            planeVar = New Plane(footFrameLengthPlaneBase, footFrameLengthPlaneHeight2, New Point3d(footFrameLengthPlaneBase.X, footFrameLengthPlaneBase.Y, DataTables.GetDouble(0)))
            Call Rhino.Geometry.Intersect.Intersection.BrepPlane(ShoeBrep(FS(ObjInsoleRead())), planeVar, DataTables.GetDouble(16), sectionCurves, Nothing)
            For Each sectionCurve As Curve In sectionCurves
                If sectionCurve.PointAtEnd.Z > sectionCurve.PointAtStart.Z Then sectionCurve.Reverse()
            Next
            Dim footFrameLengthTop As NurbsCurve
            Dim footFrameLengthBottom As NurbsCurve
            If sectionCurves(0).PointAtEnd.Y > sectionCurves(1).PointAtEnd.Y Then
                footFrameLengthTop = CType(sectionCurves(0), NurbsCurve)
                footFrameLengthBottom = CType(sectionCurves(1), NurbsCurve)
            Else
                footFrameLengthTop = CType(sectionCurves(1), NurbsCurve)
                footFrameLengthBottom = CType(sectionCurves(0), NurbsCurve)
            End If
            planeHits = Rhino.Geometry.Intersect.Intersection.CurvePlane(FSOutline(FS(ObjInsoleRead())), planeVar, DataTables.GetDouble(16))
            If planeHits(0).PointA.Y > planeHits(1).PointA.Y Then
                planeA = planeHits(0).PointA
                planeB = planeHits(1).PointA
            Else
                planeB = planeHits(0).PointA
                planeA = planeHits(1).PointA
            End If
            heelFixT = Vector3d.ZAxis
            heelFixT.Rotate(DataTables.GetDouble(97), VY)
            Dim backFrameTop As NurbsCurve = CreateBlendCurve(footFrameLengthPlaneBase, planeA, heelFixT, footFrameLengthTop.TangentAtStart, DataTables.GetDouble(94), DataTables.GetDouble(24))
            heelFixT = Vector3d.ZAxis
            heelFixT.Rotate(DataTables.GetDouble(93), VY)
            Dim backFrameBottom As NurbsCurve = CreateBlendCurve(footFrameLengthPlaneHeight2, planeB, heelFixT, footFrameLengthBottom.TangentAtStart, DataTables.GetDouble(94), DataTables.GetDouble(24))

            Dim centerParam As Double
            ' ClosestPoint writes the parameter on heelCut1 nearest the centre-line end. The point
            ' there is the target of the centre guide.
            heelCut1.ClosestPoint(FSCenterLine(FS(ObjInsoleRead())).PointAtEnd, centerParam)
            Dim heelFrameBasePointMain As Point3d = heelCut1.PointAt(centerParam)
            ' heelTrans starts at the transformed origin, so the centre guide links the heel plane
            ' origin to heelCut1.
            Dim centerGuide As NurbsCurve = CreateBlendCurve(heelTrans.PointAtStart, heelFrameBasePointMain, Vector3d.ZAxis, FSCenterLine(FS(ObjInsoleRead())).TangentAtStart, DataTables.GetDouble(94), DataTables.GetDouble(24))

            ' Nine curves: the length cut, the looped guide, the centre guide and three pairs of
            ' station blends.
            Dim networkCurves() As NurbsCurve = {heelFrameLengthCut1, guide, centerGuide, backFrameTop, frame, guideCut1, backFrameBottom, frameTop, guideCut2}
            Dim heelNetworkBrep As Brep = Brep.CreateFromSurface(NurbsSurface.CreateNetworkSurface(networkCurves, 1, DataTables.GetDouble(96), DataTables.GetDouble(96), doc.ModelAngleToleranceRadians, 0))

            ' The top cap's boundary is the height cut, both side blends and a line closing the
            ' guide's ends. Its seam is moved to parameter factor 21.
            Dim topOutline As NurbsCurve = Curve.JoinCurves(New Curve() {heelFrameHeightCut1, guideCut1, guideCut2, New Line(guide.PointAtEnd, guide.PointAtStart).ToNurbsCurve})(0).ToNurbsCurve
            topOutline.ChangeClosedCurveSeam(DataTables.GetDouble(21))
            ' CreatePlanarBreps needs a closed planar boundary. Only its first brep is used.
            Dim topCap As Brep = Brep.CreatePlanarBreps(New Curve() {topOutline})(0)
            Dim baseOutline As NurbsCurve = Curve.JoinCurves(New Curve() {guide, New Line(guide.PointAtEnd, guide.PointAtStart).ToNurbsCurve})(0).ToNurbsCurve
            Dim baseCap As Brep = Brep.CreatePlanarBreps(New Curve() {baseOutline})(0)
            ' The frame surface, both caps and the network surface are joined into one brep.
            ' Coplanar faces are then merged with tolerance factor 10.
            Dim heelJoined As Brep = Brep.JoinBreps(New Brep() {heelFrameBrep, baseCap, topCap, heelNetworkBrep}, DataTables.GetDouble(16))(0)
            heelJoined.MergeCoplanarFaces(DataTables.GetDouble(10))

            ' Of the solid cut by the heel sheet, the piece reaching lower X is kept. For example,
            ' minimum X values of -5 and 3 keep piece 0.
            Dim splitParts() As Brep = heelJoined.Split(Brep.CreateFromSurface(heelSurface), DataTables.GetDouble(16))
            Dim heelPart As Brep
            If splitParts(0).GetBoundingBox(True).Min.X < splitParts(1).GetBoundingBox(True).Min.X Then
                heelPart = splitParts(0)
            Else
                heelPart = splitParts(1)
            End If
            ' Of the sheet cut by the solid, the piece whose top is lower is kept. For example,
            ' maximum Z values of 30 and 12 keep piece 1.
            splitParts = Brep.CreateFromSurface(heelSurface).Split(heelJoined, DataTables.GetDouble(16))
            Dim surfacePart As Brep
            If splitParts(0).GetBoundingBox(True).Max.Z > splitParts(1).GetBoundingBox(True).Max.Z Then
                surfacePart = splitParts(1)
            Else
                surfacePart = splitParts(0)
            End If
            ' The kept sheet piece and the kept solid piece are joined, merged and added, and the
            ' views are redrawn so the heel shows at once.
            Dim heelResult As Brep = Brep.JoinBreps(New Brep() {surfacePart, heelPart}, DataTables.GetDouble(16))(0)
            heelResult.MergeCoplanarFaces(DataTables.GetDouble(16))
            doc.Objects.AddBrep(heelResult)
            doc.Views.Redraw()
        End If
        Return Result.Success
    End Function
End Class
End Namespace
