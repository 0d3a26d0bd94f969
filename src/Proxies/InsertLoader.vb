Friend NotInheritable Class InsertLoader
    Friend Shared Sub Load(o As Insert, doc As Rhino.RhinoDoc)
        o.ApplyLayerStates(doc)
    End Sub
End Class
