' Builds the point samples and geometry pairs used for morphing. CompilePoints optionally splits a
' curve, either near another curve or at a distance along it, and appends evenly spaced points to
' the shared TargetCurvePoints or SourceCurvePoints list. The two GetSourcesAndTargets overloads
' find named curves or meshes in the document, sort them into target and source, and add them back
' under derived names. FFD moves mesh vertices through a Bernstein lattice while keeping the face
' topology.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Geometry.Collections
Imports Rhino.DocObjects

Namespace BrariRex
Partial Public Class Morph
    Inherits Rhino.Commands.Command

    ''' <summary>
    ''' Points go to TargetCurvePoints only when TargetOrSource is exactly "Target", and to
    ''' SourceCurvePoints otherwise. These lists are appended to and never cleared here. If either
    ''' curve is Nothing, nothing is added.
    ''' </summary>
    Sub CompilePoints(CurveToDivide As NurbsCurve, Divisions As Integer, TargetOrSource As String, OtherCurve As NurbsCurve, SplitAtLastWallCurve As Boolean, SplitAtDistance As Boolean, SplitIntoMedialLateral As Boolean, DistanceToSplit As Double, CLBWSource As Curve)
        Dim t As Double
        Dim FoundPoint As Point3d
        If CurveToDivide Is Nothing Or OtherCurve Is Nothing Then Exit Sub
        ' The wall split is skipped when SplitIntoMedialLateral is set. The call then falls
        ' through to the distance split, or to dividing the whole curve.
        If SplitAtLastWallCurve And SplitIntoMedialLateral = False Then
            ' The reversal happens in place on the caller's curve. Afterwards the curve runs
            ' upward in Z, so the lower piece and its points come first.
            If CurveToDivide.PointAtStart.Z > CurveToDivide.PointAtEnd.Z Then CurveToDivide.Reverse()
            If TargetOrSource = "Target" Then
                ' This finds the point on CurveToDivide nearest the other curve. The ClosestPoint
                ' call below turns that point into the split parameter t.
                CurveToDivide.ClosestPoints(CLBWSource, FoundPoint, Nothing)
            Else
                CurveToDivide.ClosestPoints(UnWallNurbs(LastWallCurve), FoundPoint, Nothing)
            End If

            CurveToDivide.ClosestPoint(FoundPoint, t)
            Dim Pieces As Curve() = CurveToDivide.Split(t)
            ' Split gives Nothing when it cannot cut at t, for example at an end. The whole curve
            ' is then divided as a single piece.
            If Pieces Is Nothing Then Pieces = New Curve() {CurveToDivide}
            For Each crv As Curve In Pieces
                Dim points As Point3d() = Nothing
                crv.DivideByCount(Divisions, True, points)
                ' With ends included, DivideByCount can return one more point than Divisions. The
                ' extra last point is dropped, so each piece adds exactly Divisions points. For
                ' example, Divisions 10 over two pieces adds 20 points, and the shared split point
                ' is not repeated.
                If points.Length > Divisions Then Array.Resize(points, points.Length - 1)
                For Each pt As Point3d In points
                    If TargetOrSource = "Target" Then TargetCurvePoints.Add(pt) Else SourceCurvePoints.Add(pt)
                Next
            Next
        ElseIf SplitAtDistance Then
            If CurveToDivide.PointAtStart.Z > CurveToDivide.PointAtEnd.Z Then CurveToDivide.Reverse()
            ' DistanceToSplit is measured from the lower start of the curve, which the reversal
            ' above put first.
            Dim DivisionPoint As Point3d = CurveToDivide.PointAtLength(DistanceToSplit)
            CurveToDivide.ClosestPoint(DivisionPoint, t)
            For Each crv As Curve In CurveToDivide.Split(t)
                Dim points As Point3d() = Nothing
                crv.DivideByCount(Divisions, True, points)
                If points.Length > Divisions Then Array.Resize(points, points.Length - 1)
                For Each pt As Point3d In points
                    If TargetOrSource = "Target" Then TargetCurvePoints.Add(pt) Else SourceCurvePoints.Add(pt)
                Next
            Next
        Else
            Dim Src As Point3d() = Nothing
            CurveToDivide.DivideByCount(Divisions, True, Src)
            Dim InvalidPointFound As Boolean = Src.Length > Divisions
            If InvalidPointFound Then Array.Resize(Src, Src.Length - 1)
            For Each pt As Point3d In Src
                If TargetOrSource = "Target" Then
                    TargetCurvePoints.Add(pt)
                Else
                    SourceCurvePoints.Add(pt)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each curve whose name passes the Name filter is sorted by ReturnTargetOrSource against
    ''' OriginalCurve. If several curves match, the last one of each kind is kept. A ByRef output
    ''' with no match keeps the value it came in with.
    ''' </summary>
    Sub GetSourcesAndTargets(doc As RhinoDoc, Name As String, OriginalCurve As NurbsCurve, ByRef TargetCurve As NurbsCurve, ByRef TargetCurveID As Guid, ByRef SourceCurve As NurbsCurve, ByRef SourceCurveID As Guid)
        Dim attributes As New ObjectAttributes
        Dim ObjEprop As New ObjectEnumeratorSettings()

        ObjEprop.NameFilter = Name

        Dim objlistsource As New List(Of Guid)
        For Each rhobj As RhinoObject In doc.Objects.GetObjectList(ObjEprop)
            Dim rhcrv As Curve = TryCast(rhobj.Geometry, Curve)
            Dim isTPCrv As Boolean = ReturnTargetOrSource(rhcrv, OriginalCurve)
            If isTPCrv Then
                TargetCurve = rhcrv.ToNurbsCurve
            Else
                SourceCurve = rhcrv.ToNurbsCurve
                Dim MoveToZero As Transform = Transform.Translation(-WorldZero)
                ' Shifting by the negative of WorldZero moves that point onto the origin.
                If MoveSourceToOrigin Then SourceCurve.Transform(MoveToZero)
                ' Only source objects are deleted. Matched target objects stay in the document, so
                ' the AddCurve below adds another copy beside them.
                doc.Objects.Delete(rhobj, True)
            End If
        Next
        attributes.Name = Name & "GeoType"

        With attributes
            TargetCurveID = doc.Objects.AddCurve(TargetCurve, attributes)
            ' The target is added as Name & "GeoType" and the source as Name & "Pair".
            attributes.Name = Name & "Pair"
            SourceCurveID = doc.Objects.AddCurve(SourceCurve, attributes)
        End With

        Return
    End Sub

    Sub GetSourcesAndTargets(doc As RhinoDoc, Name As String, OriginalMesh As Mesh, ByRef TargetMesh As Mesh, ByRef TargetMeshID As Guid, ByRef SourceMesh As Mesh, ByRef SourceMeshID As Guid, LOrC As String)
        Dim attributes As New ObjectAttributes
        Dim ObjEprop As New ObjectEnumeratorSettings()

        ObjEprop.NameFilter = Name

        Dim objlistsource As New List(Of Guid)
        For Each rhobj As RhinoObject In doc.Objects.GetObjectList(ObjEprop)
            Dim rhMesh As Mesh = TryCast(rhobj.Geometry, Mesh)
            ' A mesh whose top Z is within 0.001 of OriginalMesh's top Z becomes the target, and
            ' any other mesh becomes the source. For example, with the original top at 50.0, a
            ' mesh topping at 50.0004 is the target and one at 48 is the source. Nothing is
            ' deleted here.
            Dim isTPCrv As Boolean = (Math.Abs(rhMesh.GetBoundingBox(True).Max.Z - OriginalMesh.GetBoundingBox(True).Max.Z) < 0.001) = False
            If isTPCrv Then
                SourceMesh = rhMesh.DuplicateMesh
            Else
                TargetMesh = rhMesh.DuplicateMesh
            End If
        Next

        ' LOrC is appended to both names so that meshes added under different LOrC values get
        ' different names.
        attributes.Name = Name & "GeoType" & LOrC

        With attributes
            TargetMeshID = doc.Objects.AddMesh(TargetMesh, attributes)
            attributes.Name = Name & "Pair" & LOrC
            SourceMeshID = doc.Objects.AddMesh(SourceMesh, attributes)
        End With

        Return
    End Sub

    ''' <summary>
    ''' Each vertex is normalized to (u, v, w) inside BoundingBox. Its new position is a weighted
    ''' sum over every lattice point, with Bernstein weights for each axis.
    ''' </summary>
    Overloads Function FFD(Meshes As List(Of Mesh), P(,,) As Point3d, BoundingBox As BoundingBox) As List(Of Mesh)
        Dim NewMesh As New Mesh
        Dim Result As New List(Of Mesh)
        Dim u As Double
        Dim v As Double
        Dim w As Double
        Dim NewPoint As Point3d
        Dim Vertices As MeshVertexList
        Dim Faces As MeshFaceList

        ' The degree is one less than the lattice size along that axis. A 4x4x4 lattice, for
        ' example, gives cubic weights.
        Dim DegreeU As Integer = P.GetLength(0) - 1
        Dim DegreeV As Integer = P.GetLength(1) - 1
        Dim DegreeW As Integer = P.GetLength(2) - 1

        For i = 0 To Meshes.Count - 1
            NewMesh = New Mesh
            Vertices = Meshes(i).Vertices
            Faces = Meshes(i).Faces

            For VertexIndex = 0 To Vertices.Count - 1
                u = (Vertices(VertexIndex).X - BoundingBox.Min.X) / (BoundingBox.Max.X - BoundingBox.Min.X)
                v = (Vertices(VertexIndex).Y - BoundingBox.Min.Y) / (BoundingBox.Max.Y - BoundingBox.Min.Y)
                w = (Vertices(VertexIndex).Z - BoundingBox.Min.Z) / (BoundingBox.Max.Z - BoundingBox.Min.Z)
                NewPoint = New Point3d(0, 0, 0)
                For j = 0 To DegreeU
                    Dim PointV As New Point3d(0, 0, 0)
                    For k = 0 To DegreeV
                        Dim PointW As New Point3d(0, 0, 0)
                        For h = 0 To DegreeW
                            ' This is the binomial coefficient times (1-w)^(n-h) times w^h. For n
                            ' 3, h 1 and w 0.5 it gives 3 × 0.25 × 0.5 = 0.375.
                            Dim BasisW As Double = (Factorial(DegreeW) / (Factorial(h) * Factorial(DegreeW - h))) * Power((1 - w), (DegreeW - h)) * Power(w, h)
                            PointW += P(j, k, h) * BasisW
                        Next
                        Dim BasisV As Double = (Factorial(DegreeV) / (Factorial(k) * Factorial(DegreeV - k))) * Power((1 - v), (DegreeV - k)) * Power(v, k)
                        ' The w-sum for this (j, k) is weighted by v. Its result is then weighted
                        ' by u, which gives the full triple sum.
                        PointV += PointW * BasisV
                    Next
                    Dim BasisU As Double = (Factorial(DegreeU) / (Factorial(j) * Factorial(DegreeU - j))) * Power((1 - u), (DegreeU - j)) * Power(u, j)
                    NewPoint += PointV * BasisU
                Next
                NewMesh.Vertices.Add(NewPoint)
            Next

            For FaceIndex = 0 To Faces.Count - 1
                ' Faces are copied unchanged. This works because vertices are added in their
                ' original order, so the face indices still match.
                NewMesh.Faces.AddFace(Faces(FaceIndex))
            Next
            ' Normals are recomputed because the vertices have moved.
            NewMesh.Normals.ComputeNormals()
            NewMesh.Compact()
            Result.Add(NewMesh)
        Next

        Return Result
    End Function

End Class
End Namespace
