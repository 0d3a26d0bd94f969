' Members of Morph that its files call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry

Namespace BrariRex
Partial Public Class Morph
    Inherits Command

    ''' <summary>Points CompilePoints gathers from the target curves and from the source curves.</summary>
    Public Property TargetCurvePoints As New List(Of Point3d)
    Public Property SourceCurvePoints As New List(Of Point3d)
    ''' <summary>The wall curve of the last being morphed, which splits the source curves.</summary>
    Public Property LastWallCurve As Curve
    ''' <summary>Where the source stands; GetSourcesAndTargets moves a source back by it when MoveSourceToOrigin.</summary>
    Public Property WorldZero As Vector3d
    Public Property MoveSourceToOrigin As Boolean
    ''' <summary>The points the grips of a GripMorphState are weighed against.</summary>
    Public Property LandmarkPoints As New List(Of Point3d)

    ''' <summary>The number of pieces CompilePoints divides each curve into (its comment's example).</summary>
    Private Const CurveDivisions As Integer = 10

    ''' <summary>
    ''' Morphs what the last names to morph from the source last onto the target last that
    ''' MorphForm.PrepareToMorph has brought in: each curve name the document holds twice gives a
    ''' source and a target curve, their division points steer the cage, and the meshes on the
    ''' last's morph layers go through the point-to-point passes of the document settings.
    ''' </summary>
    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
        If Not BrariRexPlugIn.Instance.CheckLicense() Then
            BrariRexPlugIn.Instance.Preview()
            Return Result.Failure
        End If

        Dim settings As DocumentSettings = BrariRexPlugIn.Instance.CurrentDocumentSettings
        Dim lastModel As Last = BrariRexPlugIn.Instance.LastActive
        TargetCurvePoints = New List(Of Point3d)
        SourceCurvePoints = New List(Of Point3d)
        LastWallCurve = lastModel.CLBW

        For Each name As String In PairedCurveNames(doc)
            Dim original As NurbsCurve = Nothing
            For Each obj As RhinoObject In doc.Objects.GetObjectList(New ObjectEnumeratorSettings() With {.NameFilter = name})
                original = TryCast(obj.Geometry, Curve).ToNurbsCurve()
                Exit For
            Next
            Dim targetCurve As NurbsCurve = Nothing, sourceCurve As NurbsCurve = Nothing
            Dim targetId, sourceId As Guid
            GetSourcesAndTargets(doc, name, original, targetCurve, targetId, sourceCurve, sourceId)
            CompilePoints(targetCurve, CurveDivisions, "Target", sourceCurve, False, False, False, 0, Nothing)
            CompilePoints(sourceCurve, CurveDivisions, "Source", targetCurve, False, False, False, 0, Nothing)
        Next
        If TargetCurvePoints.Count = 0 Or TargetCurvePoints.Count <> SourceCurvePoints.Count Then
            RhinoApp.WriteLine("Morph: the document holds no source and target curve pair.")
            Return Result.Nothing
        End If

        ' A source of the other side is mirrored onto the target's side first.
        MirrorSource = settings.MorphSourceIsLeft <> settings.MorphTargetIsLeft
        If MirrorSource Then
            Dim mirror As Transform = Transform.Mirror(Plane.WorldZX)
            For i As Integer = 0 To SourceCurvePoints.Count - 1
                Dim pt As Point3d = SourceCurvePoints(i)
                pt.Transform(mirror)
                SourceCurvePoints(i) = pt
            Next
        End If
        SourcePoints = SourceCurvePoints
        TargetPoints = TargetCurvePoints

        Dim meshIds As New List(Of Guid)
        Dim meshes As New List(Of Mesh)
        For Each layerName As String In New String() {lastModel.AdditionalLayerToMorph, lastModel.PatternCurveLayerToMorph, lastModel.ComponentLayerToMorph}
            If String.IsNullOrEmpty(layerName) Then Continue For
            For Each obj As RhinoObject In doc.Objects.FindByLayer(layerName)
                Dim mesh As Mesh = TryCast(obj.Geometry, Mesh)
                If mesh IsNot Nothing Then
                    meshIds.Add(obj.Id)
                    meshes.Add(mesh.DuplicateMesh())
                End If
            Next
        Next
        If meshes.Count = 0 Then Return Result.Success

        Dim startPoints As New List(Of Point3d)(SourcePoints)
        MorphMeshesP2P(doc, meshes, startPoints, TargetPoints, settings.P2PCagePointsX, settings.P2PCagePointsY, settings.P2PCagePointsZ, settings.P2PItterations)
        MorphMeshesP2P(doc, meshes, startPoints, TargetPoints, settings.SecondP2PCagePointsX, settings.SecondP2PCagePointsY, settings.SecondP2PCagePointsZ, settings.SecondP2PItterations)
        For i As Integer = 0 To meshIds.Count - 1
            doc.Objects.Replace(meshIds(i), meshes(i))
        Next
        doc.Views.Redraw()
        Return Result.Success
    End Function

    ''' <summary>The names that two curves of the document carry: the source last's and the target last's.</summary>
    Private Shared Function PairedCurveNames(doc As RhinoDoc) As List(Of String)
        Dim counts As New Dictionary(Of String, Integer)
        For Each obj As RhinoObject In doc.Objects
            If TypeOf obj.Geometry Is Curve AndAlso Not String.IsNullOrEmpty(obj.Attributes.Name) Then
                counts(obj.Attributes.Name) = If(counts.ContainsKey(obj.Attributes.Name), counts(obj.Attributes.Name), 0) + 1
            End If
        Next
        Return counts.Where(Function(kv) kv.Value = 2).Select(Function(kv) kv.Key).ToList()
    End Function

    ''' <summary>True for the target: a curve whose top lies elsewhere than the original's (the mesh overload's 0.001).</summary>
    Function ReturnTargetOrSource(Candidate As Curve, OriginalCurve As NurbsCurve) As Boolean
        Return Math.Abs(Candidate.GetBoundingBox(True).Max.Z - OriginalCurve.GetBoundingBox(True).Max.Z) >= 0.001
    End Function

    ''' <summary>The wall curve as the NURBS curve CompilePoints splits the source at.</summary>
    Function UnWallNurbs(WallCurve As Curve) As NurbsCurve
        Return WallCurve.ToNurbsCurve()
    End Function

    ''' <summary>The points carried through the cage P of BoundingBox, as the FFD of points.</summary>
    Function MorphMatchPoints(Points As List(Of Point3d), P(,,) As Point3d, BoundingBox As BoundingBox) As List(Of Point3d)
        Return FFD(Points, P, BoundingBox)
    End Function

    Function MpointsList(Points As List(Of Point3d), P(,,) As Point3d, BoundingBox As BoundingBox) As List(Of Point3d)
        Return FFD(Points, P, BoundingBox)
    End Function

    Function MmeshesList(Meshes As List(Of Mesh), P(,,) As Point3d, BoundingBox As BoundingBox) As List(Of Mesh)
        Return FFD(Meshes, P, BoundingBox)
    End Function

    Function MmeshesList(Mesh As Mesh, P(,,) As Point3d, BoundingBox As BoundingBox) As Mesh
        Return FFDMesh(Mesh, P, BoundingBox)
    End Function

    Function MNurbsList(NurbsSurface As NurbsSurface, P(,,) As Point3d, BoundingBox As BoundingBox) As NurbsSurface
        Return FFD(NurbsSurface, P, BoundingBox)
    End Function

    ''' <summary>Each point's closest point on the mesh, in the points' order.</summary>
    Function BringOntoMesh(Mesh As Mesh, Points As List(Of Point3d)) As Point3d()
        Return Points.Select(Function(pt) Mesh.ClosestPoint(pt)).ToArray()
    End Function

    ' The state key a table-driven state machine (Last.CalculateLinearMeasurements) starts from: the table entry.
    Public Shared Function ResolveStateKey(index As Integer) As Integer
        Return DataTables.GetInt(index)
    End Function

    ' The build buttons: the morph's back continuation edges and middle curves, main and
    ' alternate, that the insert's morphed-curve add steps (Insert.AddMorphedCurves.vb) add, and their ids.
    Public Property BackContinueEdge As Curve
    Public Property BackContinueEdgeId As Guid
    Public Property CMid As Curve
    Public Property CMidId As Guid
    Public Property BackContinueEdgeAlt As Curve
    Public Property BackContinueEdgeAltId As Guid
    Public Property CMidAlt As Curve
    Public Property CMidAltId As Guid
End Class

Partial Public Class NewMorphScriptable
    ''' <summary>A hidden number table held on NewMorphScriptable (Bottom.ApplyThicknessScaling's state codes): no entries, every entry reads as zero.</summary>
    Friend Shared Function MapStateCode(index As Integer) As Integer
        Return 0
    End Function
End Class

''' <summary>The shared helpers of the morph files: the Bernstein terms and the cage moves that take the command.</summary>
Public Module Command_Functions

    Public Function Factorial(n As Integer) As Double
        Dim result As Double = 1
        For i As Integer = 2 To n
            result *= i
        Next
        Return result
    End Function

    Public Function Power(x As Double, y As Double) As Double
        Return Math.Pow(x, y)
    End Function

    Friend Function MoveLandmarks(Owner As Morph, Points As List(Of Point3d), P(,,) As Point3d, BoundingBox As BoundingBox) As List(Of Point3d)
        Return Owner.FFD(Points, P, BoundingBox)
    End Function

    Friend Function vs31RedrawMultipleMeshes(Owner As Morph, Meshes As List(Of Mesh), P(,,) As Point3d, BoundingBox As BoundingBox) As List(Of Mesh)
        Return Owner.FFD(Meshes, P, BoundingBox)
    End Function

    Friend Function vs17RedrawMeshP2M(Owner As Morph, Mesh As Mesh, P(,,) As Point3d, BoundingBox As BoundingBox) As Mesh
        Return Owner.FFDMesh(Mesh, P, BoundingBox)
    End Function

End Module
End Namespace
