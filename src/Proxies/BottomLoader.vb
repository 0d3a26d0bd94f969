''' <summary>
''' Load(o, doc) calls ApplySupportLayers on the document, while Load(o) returns whatever Clone
''' gives back.
''' </summary>
Friend NotInheritable Class BottomLoader
    Friend Shared Sub Load(o As Bottom, doc As Rhino.RhinoDoc)
        o.ApplySupportLayers(doc)
    End Sub
    Friend Shared Function Load(o As Bottom) As Bottom
        Return o.Clone()
    End Function
End Class
