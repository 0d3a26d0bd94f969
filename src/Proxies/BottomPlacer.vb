Friend NotInheritable Class BottomPlacer
    ''' <summary>
    ''' Calls ApplySupportLayers on the document, the same call made by BottomLoader.Load(o, doc).
    ''' </summary>
    Friend Shared Sub Place(o As Bottom, doc As Rhino.RhinoDoc)
        o.ApplySupportLayers(doc)
    End Sub
End Class
