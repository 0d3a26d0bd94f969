' Re-poses and places the 3D foot mesh of the active document. Adjust3DFootPosture rebuilds the
' red foot mesh from FootOriginal and the saved reference points. It then bends the mesh in three
' vertex passes. Each pass rotates the vertices on one side of a cut plane and eases the angle in
' over a band next to that plane; the second and third angles are found by stepping reference
' points about Ankle0 until they reach target heights. It may then run Rhino command scripts for
' forefoot rotation and twist, and shift the result back to its former bounding-box corner.
' Position3DFoot translates the mesh in X and Z against the last and insert, and both methods keep
' FootRedMesh, the document object under FootRedMeshID and the reference point fields in step.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Geometry.Collections
Imports Rhino.Geometry.Intersect

Partial Public Class Foot

    ''' <summary>
    ''' Returns True only after the posture passes. When PosturePreadjusted equals
    ''' Constants.GetDouble(21), it only redraws and returns False.
    ''' </summary>
    Public Function Adjust3DFootPosture(doc As RhinoDoc) As Boolean
        ' Read once and used for IsLeft and for the PosturePreadjusted checks on forefoot rotation
        ' and twist; other steps look the settings up again by the active document name.
        Dim DocSet As DocumentSettings = DocumentSettingsByName(GetActiveDocName())

        ' Redraw stays off through every mesh swap below and is turned back on in both branches;
        ' the foot panel is disabled while the posture is rebuilt.
        doc.Views.RedrawEnabled = False
        DocumentSettingsByName(GetActiveDocName()).FootPanel.Enabled = False
        DocumentSettingsByName(GetActiveDocName()).FootPanel.Refresh()

        FootRedMesh = TryCast(doc.Objects.Find(FootRedMeshID).Geometry, Mesh)

        ' The minimum corner of the current mesh's box is kept so the rebuilt mesh can be moved
        ' back to it at the end when the last is positioned.
        Dim OldMin As Point3d = FootRedMesh.GetBoundingBox(True).Min

        doc.Objects.Delete(FootRedMeshID, True)
        ' Starting from a copy of FootOriginal rather than the current mesh means repeated calls
        ' do not stack rotations on one another.
        FootRedMesh = DirectCast(FootOriginal.Duplicate(), Mesh)

        Dim attr As Object = DocumentSettingsByName(GetActiveDocName()).FootAttributes
        ' Late-bound property set on the attributes object, with both the property name and its
        ' value taken from the string table; the same set is repeated before the final mesh is
        ' added.
        CallByName(attr, Strings.GetString(82846), CallType.Let, Strings.GetString(82772))
        FootRedMeshID = doc.Objects.AddMesh(FootRedMesh, CType(attr, ObjectAttributes))

        ' Reference points are reset from their saved copies to match the fresh mesh; Heel is
        ' restored only when the document is not a left foot.
        Ankle0 = New Point3d(Ankle0Saved)
        CenterLinePoint0 = New Point3d(CenterLinePoint0Saved)
        If Not DocSet.IsLeft Then
            Heel = New Point3d(HeelSaved)
        End If
        SevenPoint0 = New Point3d(SevenPoint0Saved)
        SevenPoint1 = New Point3d(SevenPoint1Saved)
        CenterLinePoint1 = New Point3d(CenterLinePoint1Saved)
        SevenPoint2 = New Point3d(SevenPoint2Saved)

        SortCenterlinePoints()

        ' When the setting equals this value the mesh and points are only reset and redrawn, and
        ' the function keeps its default False result.
        If DocumentSettingsByName(GetActiveDocName()).PosturePreadjusted = Constants.GetDouble(21) Then
            doc.Views.RedrawEnabled = True
            doc.Views.Redraw()
        Else
            Dim Prefix As String = ""
            ' Angle in radians whose sine is target height over forefoot length; a ratio outside
            ' -1 to 1 gives NaN. E.g., height 20 over length 100 gives about 0.201 rad.
            Dim PeakAngle As Double = Math.Asin(ForefootTargetHeight / ForefootLength)
            ' Horizontal plane through SevenPoint2: only vertices above it, with a positive dot
            ' product against +Z, are rotated; those on or below keep their position.
            Dim CutPlane As New Plane(SevenPoint2, Vector3d.ZAxis)
            Dim RotationAxis As Vector3d = -Vector3d.YAxis
            ' Width of the easing band next to the cut plane, as a multiple of
            ' DistanceButtomPointToGround.
            Dim BottomFoam As Double = DistanceButtomPointToGround * Constants.GetDouble(8)
            Dim MoldTemp As New Mesh
            Dim FaceFootRed As MeshFaceList = FootRedMesh.Faces

            ' First pass: lift the forefoot around the seventh point
            For Each FootVertex As Point3f In FootRedMesh.Vertices
                ' FootVertex is a copy of each vertex, so transforming it leaves FootRedMesh
                ' untouched; every vertex, moved or not, is appended to MoldTemp in the original
                ' order.
                Dim ClosestPt As Point3d = CutPlane.ClosestPoint(CType(FootVertex, Point3d))
                Dim DistanceVector As Vector3d = CType(FootVertex, Point3d) - ClosestPt
                Dim DistanceToPlane As Double = DistanceVector.Length
                If DistanceVector * CutPlane.ZAxis > 0 Then
                    Dim PeakTemp As Double = PeakAngle
                    ' Inside the band the angle is eased: a cubic through (0,0) and (BottomFoam,
                    ' angle), with zero slope at both ends, is cut by a vertical line at x =
                    ' DistanceToPlane, and the hit's Y becomes the angle. A vertex on the plane
                    ' gets 0 and one at the band edge gets the full angle.
                    If DistanceToPlane < BottomFoam Then
                        Dim PLineArr(1) As Point3d
                        PLineArr(0) = Point3d.Origin
                        PLineArr(1) = New Point3d(BottomFoam, PeakTemp, 0)
                        Dim ProfileCurve As Curve = Curve.CreateInterpolatedCurve(PLineArr, 3, CurveKnotStyle.Uniform, Vector3d.XAxis, Vector3d.XAxis)
                        Dim RayLine As New Line(New Point3d(DistanceToPlane, Constants.GetDouble(11), 0), New Point3d(DistanceToPlane, Constants.GetDouble(12), 0))
                        ' Takes the first intersection event, so the line's Y span from
                        ' Constants.GetDouble(11) to Constants.GetDouble(12) must cover the angle
                        ' range for an event to exist.
                        Dim IntersectPoint As Point3d = Intersection.CurveCurve(ProfileCurve, RayLine.ToNurbsCurve(), Constants.GetDouble(16), 0)(0).PointA
                        PeakTemp = IntersectPoint.Y
                    End If
                    Dim Trans As Transform = Transform.Rotation(PeakTemp, RotationAxis, SevenPoint2)
                    FootVertex.Transform(Trans)
                End If
                MoldTemp.Vertices.Add(FootVertex)
            Next

            ' Faces are copied by index, which holds only because MoldTemp's vertices have the
            ' same count and order as FootRedMesh's.
            For I = 0 To FaceFootRed.Count - 1
                MoldTemp.Faces.AddFace(FaceFootRed(I))
            Next
            MoldTemp.Normals.ComputeNormals()
            ' Normals are recomputed for the moved vertices, then FillHoles closes open boundaries
            ' before the result replaces FootRedMesh.
            MoldTemp.FillHoles()
            FootRedMesh = MoldTemp.DuplicateMesh()

            ' Find the rotation that brings the forefoot point to its target height
            CutPlane = New Plane(New Point3d(RearBottomPoint.X, RearBottomPoint.Y, Ankle0.Z), -Vector3d.XAxis)
            ' The plane just built sits at RearBottomPoint's X and Y and Ankle0's height, facing
            ' -X; it is used only by the second vertex pass, while the search below rotates about
            ' +Y through Ankle0.
            RotationAxis = Vector3d.YAxis
            ' ForefootPoint was not moved by the first pass, so the starting gap is measured from
            ' its earlier position.
            Dim HeightDifference As Double = ForefootTargetHeight - ForefootPoint.Z
            Dim Iteration As Integer = 0
            ' Each iteration adds AngleStep, in radians, so TotalAngle ends as the iteration count
            ' times the step; if the gap starts within tolerance, TotalAngle stays 0.
            Dim AngleStep As Double = Constants.GetDouble(215)
            Dim TotalAngle As Double
            ' Only the reference points turn here; the mesh gets TotalAngle in the next pass.
            ' The step keeps a fixed size and sign. When no step lands within tolerance, the
            ' MaxItterations cap ends the loop and keeps the angle reached so far.
            Do Until Math.Abs(HeightDifference) < Constants.GetDouble(3)
                Dim StepTransform As Transform = Transform.Rotation(AngleStep, RotationAxis, Ankle0)
                SevenPoint2 = StepTransform * SevenPoint2
                ForefootPoint = StepTransform * ForefootPoint
                SevenPoint0 = StepTransform * SevenPoint0
                TotalAngle += AngleStep
                HeightDifference = ForefootTargetHeight - ForefootPoint.Z
                Iteration += 1
                ' The check follows the step, so at most MaxItterations + 1 steps are taken, and
                ' the message box is shown before leaving.
                If Iteration > MaxItterations Then
                    MsgBox(Strings.GetString(82601), MsgBoxStyle.OkOnly, Strings.GetString(82667))
                    Exit Do
                End If
            Loop

            ' Second pass: rotate the rear part around the ankle
            BottomFoam = DistanceButtomPointToGround * Constants.GetDouble(46)
            ' Same vertex scheme as the first pass, with the -X facing plane, the searched
            ' TotalAngle and a band width from Constants.GetDouble(46); vertices on the +X side
            ' keep their position.
            MoldTemp = New Mesh
            FaceFootRed = FootRedMesh.Faces
            For Each FootVertex As Point3f In FootRedMesh.Vertices
                Dim ClosestPt As Point3d = CutPlane.ClosestPoint(CType(FootVertex, Point3d))
                Dim DistanceVector As Vector3d = CType(FootVertex, Point3d) - ClosestPt
                Dim DistanceToPlane As Double = DistanceVector.Length
                If DistanceVector * CutPlane.ZAxis > 0 Then
                    ' With TotalAngle 0 the profile ends at height 0, so every vertex stays in
                    ' place.
                    Dim PeakTemp As Double = TotalAngle
                    If DistanceToPlane < BottomFoam Then
                        Dim PLineArr(1) As Point3d
                        PLineArr(0) = Point3d.Origin
                        PLineArr(1) = New Point3d(BottomFoam, PeakTemp, 0)
                        Dim ProfileCurve As Curve = Curve.CreateInterpolatedCurve(PLineArr, 3, CurveKnotStyle.Uniform, Vector3d.XAxis, Vector3d.XAxis)
                        Dim RayLine As New Line(New Point3d(DistanceToPlane, Constants.GetDouble(11), 0), New Point3d(DistanceToPlane, Constants.GetDouble(12), 0))
                        Dim IntersectPoint As Point3d = Intersection.CurveCurve(ProfileCurve, RayLine.ToNurbsCurve(), Constants.GetDouble(16), 0)(0).PointA
                        PeakTemp = IntersectPoint.Y
                    End If
                    Dim Trans As Transform = Transform.Rotation(PeakTemp, RotationAxis, Ankle0)
                    FootVertex.Transform(Trans)
                End If
                MoldTemp.Vertices.Add(FootVertex)
            Next

            For I = 0 To FaceFootRed.Count - 1
                MoldTemp.Faces.AddFace(FaceFootRed(I))
            Next
            MoldTemp.Normals.ComputeNormals()
            MoldTemp.FillHoles()
            FootRedMesh = MoldTemp.DuplicateMesh()

            ' Find the rotation that brings the lateral forefoot point to its target height
            CutPlane = New Plane(New Point3d(RearBottomPoint.X, RearBottomPoint.Y, Ankle0.Z), Vector3d.XAxis)
            ' The plane now faces +X, so this pass acts on the side the second pass left alone,
            ' rotating about -Y through Ankle0.
            RotationAxis = -Vector3d.YAxis
            ' Only LateralForefootPoint is stepped in this search, and TotalAngle is reset so the
            ' lateral angle excludes the previous one.
            HeightDifference = LateralTargetHeight - LateralForefootPoint.Z
            Iteration = 0
            AngleStep = Constants.GetDouble(215)
            TotalAngle = 0
            Do Until Math.Abs(HeightDifference) < Constants.GetDouble(3)
                Dim StepTransform As Transform = Transform.Rotation(AngleStep, RotationAxis, Ankle0)
                LateralForefootPoint = StepTransform * LateralForefootPoint
                TotalAngle += AngleStep
                HeightDifference = LateralTargetHeight - LateralForefootPoint.Z
                Iteration += 1
                If Iteration > MaxItterations Then
                    MsgBox(Strings.GetString(82601), MsgBoxStyle.OkOnly, Strings.GetString(82667))
                    Exit Do
                End If
            Loop

            ' Third pass: rotate the forefoot around the ankle
            BottomFoam = DistanceButtomPointToGround * Constants.GetDouble(49)
            ' Third pass with a band width from Constants.GetDouble(49).
            MoldTemp = New Mesh
            FaceFootRed = FootRedMesh.Faces
            For Each FootVertex As Point3f In FootRedMesh.Vertices
                Dim ClosestPt As Point3d = CutPlane.ClosestPoint(CType(FootVertex, Point3d))
                Dim DistanceVector As Vector3d = CType(FootVertex, Point3d) - ClosestPt
                Dim DistanceToPlane As Double = DistanceVector.Length
                If DistanceVector * CutPlane.ZAxis > 0 Then
                    Dim PeakTemp As Double = TotalAngle
                    If DistanceToPlane < BottomFoam Then
                        Dim PLineArr(1) As Point3d
                        PLineArr(0) = Point3d.Origin
                        PLineArr(1) = New Point3d(BottomFoam, PeakTemp, 0)
                        Dim ProfileCurve As Curve = Curve.CreateInterpolatedCurve(PLineArr, 3, CurveKnotStyle.Uniform, Vector3d.XAxis, Vector3d.XAxis)
                        Dim RayLine As New Line(New Point3d(DistanceToPlane, Constants.GetDouble(11), 0), New Point3d(DistanceToPlane, Constants.GetDouble(12), 0))
                        Dim IntersectPoint As Point3d = Intersection.CurveCurve(ProfileCurve, RayLine.ToNurbsCurve(), Constants.GetDouble(16), 0)(0).PointA
                        PeakTemp = IntersectPoint.Y
                    End If
                    Dim Trans As Transform = Transform.Rotation(PeakTemp, RotationAxis, Ankle0)
                    FootVertex.Transform(Trans)
                End If
                MoldTemp.Vertices.Add(FootVertex)
            Next

            For I = 0 To FaceFootRed.Count - 1
                MoldTemp.Faces.AddFace(FaceFootRed(I))
            Next
            MoldTemp.Normals.ComputeNormals()
            MoldTemp.FillHoles()
            FootRedMesh = MoldTemp.DuplicateMesh()

            ' Both forefoot points drop to Z = 0, with ForefootPoint taking SevenPoint0's rotated
            ' X and Y.
            ForefootPoint = New Point3d(SevenPoint0.X, SevenPoint0.Y, 0)
            LateralForefootPoint = New Point3d(LateralForefootPoint.X, LateralForefootPoint.Y, 0)

            ' The in-memory mesh replaces the document object, which gets a new ID and the same
            ' attribute set as before.
            doc.Objects.Delete(FootRedMeshID, True)
            attr = DocumentSettingsByName(GetActiveDocName()).FootAttributes
            CallByName(attr, Strings.GetString(82846), CallType.Let, Strings.GetString(82772))
            FootRedMeshID = doc.Objects.AddMesh(FootRedMesh, CType(attr, ObjectAttributes))

            ' Runs only with a nonzero rotation and PosturePreadjusted equal to 0; the script acts
            ' on the document, so the mesh is read back from FootRedMeshID afterwards.
            If ForefootRotation <> 0 And DocSet.PosturePreadjusted = 0 Then
                Dim RotationSteps As Integer = Constants.GetInt(54)
                Dim StartPt As Point3d
                Dim EndPt As Point3d
                If ForefootRotation > 0 Then
                    ' The axis runs along X and ends at Ankle0 for a positive rotation or at
                    ' CenterLinePoint0 otherwise; its start lies DistanceButtomPointToGround *
                    ' RotationSteps / Constants.GetDouble(0) toward -X.
                    StartPt = New Point3d(Ankle0.X - DistanceButtomPointToGround * RotationSteps / Constants.GetDouble(0), Ankle0.Y, Ankle0.Z)
                    EndPt = New Point3d(Ankle0.X, Ankle0.Y, Ankle0.Z)
                Else
                    StartPt = New Point3d(CenterLinePoint0.X - DistanceButtomPointToGround * RotationSteps / Constants.GetDouble(0), CenterLinePoint0.Y, CenterLinePoint0.Z)
                    EndPt = New Point3d(CenterLinePoint0.X, CenterLinePoint0.Y, CenterLinePoint0.Z)
                End If
                ' The command is built from string-table pieces, the two axis points and the
                ' negated rotation; Prefix is empty here.
                RhinoApp.RunScript(Strings.GetString(89371) & Prefix & Strings.GetString(89427) & StartPt.ToString() & Strings.GetString(89231) & EndPt.ToString() & Strings.GetString(88927) & CStr(-CDbl(ForefootRotation.ToString())) & Strings.GetString(88637), True)
            End If

            Dim MoveTransform As Transform
            If ForeFootTwistAngle <> 0 And DocSet.PosturePreadjusted = 0 Then
                Dim TwistLength As Integer = Constants.GetInt(266)
                ' The direction lies along X, signed like DistanceButtomPointToGround /
                ' Constants.GetDouble(56), and Unitize gives it length 1.
                Dim TwistDirection As Vector3d = New Point3d(ForefootPoint.X + DistanceButtomPointToGround / Constants.GetDouble(56), ForefootPoint.Y, ForefootPoint.Z) - ForefootPoint
                TwistDirection.Unitize()
                ' Point3d is a structure, so TwistStart and TwistEnd are copies and moving them
                ' leaves ForefootPoint in place; the axis passes through ForefootPoint, reaching
                ' out along the direction by TwistLength and back by Constants.GetDouble(33), both
                ' scaled by DistanceButtomPointToGround.
                Dim TwistStart As Point3d = ForefootPoint
                MoveTransform = Transform.Translation(DistanceButtomPointToGround * TwistLength / Constants.GetDouble(0) * TwistDirection)
                TwistStart.Transform(MoveTransform)
                Dim TwistEnd As Point3d = ForefootPoint
                MoveTransform = Transform.Translation(DistanceButtomPointToGround * Constants.GetDouble(33) * -TwistDirection)
                TwistEnd.Transform(MoveTransform)
                ' ForeFootTwistAngle is passed with its own sign, unlike ForefootRotation above.
                RhinoApp.RunScript(Strings.GetString(89371) & Prefix & Strings.GetString(89427) & TwistStart.ToString() & Strings.GetString(89231) & TwistEnd.ToString() & Strings.GetString(88927) & ForeFootTwistAngle.ToString() & Strings.GetString(88637), True)
            End If

            ' Re-read from the document so NewMin reflects the object as it stands after any
            ' scripted commands.
            FootRedMesh = TryCast(doc.Objects.Find(FootRedMeshID).Geometry, Mesh)
            Dim NewMin As Point3d = FootRedMesh.GetBoundingBox(True).Min
            ' Puts the new minimum corner back on OldMin; e.g., OldMin (10,0,5) and NewMin
            ' (12,0,3) give (-2,0,2).
            Dim ShiftVector As Vector3d = OldMin - NewMin
            ' Only for a positioned last: the document object is moved, its new ID kept, the mesh
            ' re-read and the listed reference points shifted by the same vector.
            If LastByName(GetActiveDocName()).IsPositioned Then
                MoveTransform = Transform.Translation(ShiftVector)
                FootRedMeshID = RhinoDocByName(GetActiveDocName()).Objects.Transform(FootRedMeshID, MoveTransform, True)
                FootRedMesh = TryCast(doc.Objects.Find(FootRedMeshID).Geometry, Mesh)
                RearBottomPoint = RearBottomPoint + ShiftVector
                Ankle0 = Ankle0 + ShiftVector
                HeelBottomPoint = HeelBottomPoint + ShiftVector
                CenterLinePoint0 = CenterLinePoint0 + ShiftVector
                ToePoint = ToePoint + ShiftVector
                ArchPoint = ArchPoint + ShiftVector
            End If

            doc.Views.RedrawEnabled = True
            ' Assigning the function name sets the return value; only this path returns True.
            Adjust3DFootPosture = True
        End If
    End Function

    ''' <summary>
    ''' Moves the 3D foot so the point pulled onto it from the last's Mcxy lines up in X, plus
    ''' OffsetDistance * Cos(OffsetAngle), and its lowest point sits at a height set by the insert
    ''' or last; Y never changes.
    ''' </summary>
    Public Sub Position3DFoot(ByVal BringAlong2DFoot As Boolean, ByVal Doc As RhinoDoc)
        Dim BottomZ As Double
        Dim ProjectedPt As Point3d
        Dim ProjectedX As Double
        Dim LastLine As Line
        Dim LastMidZ As Double
        Dim MoveVector As Vector3d
        Dim TempPt As Point3d
        Dim IsEnabled As Boolean
        Dim ShellMidZ As Double
        Dim MoveHeelCenter As Boolean

        Dim ThisLast As Last = LastByName(GetActiveDocName())
        Dim ThisInsert As Insert = InsertByName(GetActiveDocName())

        ' Nothing moves when the last has no BackPoint, because the last line is built from it.
        Dim BackPointMissing As Boolean = ThisLast.BackPoint Is Nothing
        If BackPointMissing Then Exit Sub

        Dim MoveTransform As Transform
        ' Several passes because the X term depends on where Mcxy lands on the moved mesh, while Z
        ' reaches its target after one pass since the box bottom moves by exactly MoveVector.Z.
        ' E.g., Mcxy.X 100, pulled X 80 and offset term 5 move by 25; if the pulled X then reads
        ' 105, the next move is 100 - 105 + 5 = 0.
        For Pass As Integer = 0 To 3
            Dim FootBox As BoundingBox = FootRedMesh.GetBoundingBox(True)
            TempPt = FootBox.Min
            BottomZ = TempPt.Z
            ProjectedPt = FootRedMesh.PullPointsToMesh(New Point3d() {ThisLast.Mcxy})(0)
            ProjectedX = ProjectedPt.X
            LastLine = New Line(ThisLast.BackPoint.Location, ThisLast.FrontPoint.Location)
            ' Z is read from the last line at a parameter equal to its length divided by
            ' Constants.GetDouble(1).
            TempPt = LastLine.ToNurbsCurve().PointAt(LastLine.ToNurbsCurve().GetLength() / Constants.GetDouble(1))
            LastMidZ = TempPt.Z
            IsEnabled = ThisInsert.Enabled

            ' Z target for the lowest point: the shell curve point when one exists; otherwise
            ' shell thickness plus last Z plus top cover; otherwise insert thickness plus last Z;
            ' with no enabled insert, heel height plus last Z divided by Constants.GetDouble(1).
            If IsEnabled Then
                If ThisInsert.IsShell Then
                    If ThisInsert.ShellCurve IsNot Nothing Then
                        TempPt = ThisInsert.ShellCurve.PointAt(ThisInsert.ShellCurve.GetLength() / Constants.GetDouble(1))
                        ShellMidZ = TempPt.Z
                        TempPt = ThisLast.Mcxy
                        MoveVector = New Vector3d(TempPt.X - ProjectedX + ThisLast.OffsetDistance * Math.Cos(ThisLast.OffsetAngle), 0, ShellMidZ - BottomZ)
                    Else
                        TempPt = ThisLast.Mcxy
                        MoveVector = New Vector3d(TempPt.X - ProjectedX + ThisLast.OffsetDistance * Math.Cos(ThisLast.OffsetAngle), 0, ThisInsert.ShellThickness + LastMidZ + ThisInsert.TopCoverThickness - BottomZ)
                    End If
                Else
                    TempPt = ThisLast.Mcxy
                    MoveVector = New Vector3d(TempPt.X - ProjectedX + ThisLast.OffsetDistance * Math.Cos(ThisLast.OffsetAngle), 0, ThisInsert.Thickness + LastMidZ - BottomZ)
                End If
            Else
                TempPt = ThisLast.Mcxy
                MoveVector = New Vector3d(TempPt.X - ProjectedX + ThisLast.OffsetDistance * Math.Cos(ThisLast.OffsetAngle), 0, ThisLast.HeelHeight + LastMidZ / Constants.GetDouble(1) - BottomZ)
            End If

            MoveTransform = Transform.Translation(MoveVector)

            ' The in-memory mesh is transformed and replaced by a copy, while the document object
            ' is transformed separately and its returned ID kept, so both hold the same placement.
            FootRedMesh.Transform(MoveTransform)
            FootRedMesh = DirectCast(FootRedMesh.Duplicate(), Mesh)
            FootRedMeshID = RhinoDocByName(GetActiveDocName()).Objects.Transform(FootRedMeshID, MoveTransform, True)
            ' Every reference point moves by the same vector so it stays on the mesh for the next
            ' pass and for later callers.
            ForefootPoint = ForefootPoint + MoveVector
            SevenPoint0 = SevenPoint0 + MoveVector
            HeelCenterPoint = HeelCenterPoint + MoveVector
            Heel = Heel + MoveVector
            RearBottomPoint = RearBottomPoint + MoveVector
            Ankle0 = Ankle0 + MoveVector
            HeelBottomPoint = HeelBottomPoint + MoveVector
            CenterLinePoint0 = CenterLinePoint0 + MoveVector
            ToePoint = ToePoint + MoveVector
            ArchPoint = ArchPoint + MoveVector
            AnklePoint = AnklePoint + MoveVector
            MoveHeelCenter = Not DocumentSettingsByName(GetActiveDocName()).IsLeft

            ' With BringAlong2DFoot the 2D foot object and its medial, lateral and lateral
            ' forefoot points follow the same vector.
            If BringAlong2DFoot Then
                Foot2DID = Doc.Objects.Transform(Foot2DID, MoveTransform, True)
                MedialPoint = MedialPoint + MoveVector
                LateralPoint = LateralPoint + MoveVector
                LateralForefootPoint = LateralForefootPoint + MoveVector
            End If
        Next
    End Sub

End Class
