Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' The component layer that Morph takes is the one the morph's preparation sets.
<Collection("UI")>
Public Class MorphComponentLayerTests

    Private Shared Function RunWithThePanel(s As HostSession, name As String, ParamArray answers As String()) As Result
        Dim r As Result
        ShownWindows.OpenedPanel()
        Try
            ShownWindows.Closing(Sub() BehindTheLicence.Run(Sub() r = s.Run(name, answers)))
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
        Return r
    End Function

    Private Shared Sub AddPair(s As HostSession, name As String)
        s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0)), New ObjectAttributes() With {.Name = name})
        s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 5), New Point3d(10, 0, 5)), New ObjectAttributes() With {.Name = name})
    End Sub

    ' The scripted morph with its component toggle on (the credit used, as a key leaves it) names the
    ' document's component layer on the last; Morph then moves the mesh on that layer (a box here:
    ' the stand-in meshes no component) toward the target curves. With the toggle off it names none.
    <Fact>
    Public Sub TheMorphTakesTheComponentOnTheComponentLayer()
        CommandsATests.Setup()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.IsInitialized = True
        p.LastActive.MorphCreditUsed = True
        AddPair(s, "CLt")
        Assert.Equal(Result.Success, RunWithThePanel(s, "NewMorphScriptable", "#1=1", "#3=1", "#4=1", "#5=1", "#19=true", "", "target.3dm"))
        p.IsLocked = False
        Assert.Equal(p.CurrentDocumentSettings.LayerBottom.Name, p.LastActive.ComponentLayerToMorph)

        Dim cube As New Mesh()
        For Each v As Point3d In New BoundingBox(New Point3d(0, -5, 0), New Point3d(10, 5, 10)).GetCorners()
            cube.Vertices.Add(v)
        Next
        cube.Faces.AddFace(0, 1, 2, 3)
        Dim meshId As Guid = s.Doc.Objects.AddMesh(cube, New ObjectAttributes() With {.LayerIndex = s.Doc.Layers.FindName(p.LastActive.ComponentLayerToMorph).Index})
        AddPair(s, "CLb")
        Assert.Equal(Result.Success, RunWithThePanel(s, "Morph"))
        Dim morphed As Mesh = DirectCast(s.Doc.Objects.FindId(meshId).Geometry, Mesh)
        Assert.True(morphed.Vertices(0).Z > 0)

        s.Doc.Objects.Delete(meshId, True)
        Assert.Equal(Result.Success, RunWithThePanel(s, "NewMorphScriptable", "", "target.3dm"))
        p.IsLocked = False
        Assert.Null(p.LastActive.ComponentLayerToMorph)
    End Sub

End Class
