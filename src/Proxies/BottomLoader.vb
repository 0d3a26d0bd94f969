Friend NotInheritable Class BottomLoader
    Friend Shared Sub Load(o As Bottom, doc As Rhino.RhinoDoc)
        o.ApplySupportLayers(doc)
    End Sub
End Class
