''' <summary>
''' Calls ApplyLayerStates for the document and discards its result, which InsertVisuReader returns
''' instead.
''' </summary>
Friend NotInheritable Class InsertPlacer
    Friend Shared Sub Place(o As Insert, doc As Rhino.RhinoDoc)
        o.ApplyLayerStates(doc)
    End Sub
End Class
