Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports BrariRex.BrariRex

' The bottom's jobs (Bottom.6 ...), called as the commands call them after their licence check.
<Collection("UI")>
Public Class BottomTests

    Private Shared Function Doc() As RhinoDoc
        Return HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location).Doc
    End Function

    Private Shared Function AddLayer(d As RhinoDoc, name As String, visible As Boolean) As Layer
        Return d.Layers.FindIndex(d.Layers.Add(New Layer() With {.Name = name, .IsVisible = visible}))
    End Function

    Private Shared Function AddPoint(d As RhinoDoc, layer As Layer, name As String) As Guid
        Return d.Objects.Add(New Point(New Point3d(0, 0, 0)), New ObjectAttributes() With {.LayerIndex = layer.Index, .Name = name})
    End Function

    ' ApplySupportLayers: the support layers' objects are selected, the label objects deleted,
    ' and each layer gets back the state it had.
    <Fact>
    Public Sub SupportLayersSelectTheirObjectsDeleteLabelsAndComeBackAsTheyWere()
        Dim d As RhinoDoc = Doc()
        Dim s As New DocumentSettings With {
            .LayerBottom = AddLayer(d, "Bottom", True),
            .LayerHeelSurfaces = AddLayer(d, "HeelSurfaces", True),
            .LayerHeelCurves = AddLayer(d, "HeelCurves", False),
            .LayerHeelDimensions = AddLayer(d, "HeelDimensions", True),
            .LayerHeelDimensionLines = AddLayer(d, "HeelDimensionLines", True)}
        BrariRexPlugIn.Instance.CurrentDocumentSettings = s
        Dim onParent As Guid = AddPoint(d, s.LayerBottom, "Part")
        Dim onHeel As Guid = AddPoint(d, s.LayerHeelSurfaces, "Part")
        Dim label As Guid = AddPoint(d, s.LayerHeelCurves, "TEN")
        Dim labelLowerCase As Guid = AddPoint(d, s.LayerHeelCurves, "ten")

        Dim b As New Bottom()
        b.ApplySupportLayers(d)

        Assert.Equal(0, d.Objects.Find(onParent).IsSelected(False))
        Assert.Equal(1, d.Objects.Find(onHeel).IsSelected(False))
        Assert.Null(d.Objects.Find(label))
        Assert.NotNull(d.Objects.Find(labelLowerCase))
        Assert.True(s.LayerBottom.IsVisible)
        Assert.True(s.LayerHeelSurfaces.IsVisible)
        Assert.False(s.LayerHeelCurves.IsVisible)
    End Sub
End Class
