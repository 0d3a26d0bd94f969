''' <summary>
''' lineout_scale passes the document to CreateBottomDimensions on the given Last.
''' </summary>
Friend NotInheritable Class LightUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.CreateBottomDimensions(doc)
    End Sub
End Class
