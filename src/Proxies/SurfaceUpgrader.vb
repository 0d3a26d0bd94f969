''' <summary>
''' Forwards the document to the Last's AddDimensions method.
''' </summary>
Friend NotInheritable Class SurfaceUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.AddDimensions(doc)
    End Sub
End Class
