''' <summary>
''' lineout_scale passes the document to CreateCornerDimensions on the given Last.
''' </summary>
Friend NotInheritable Class MaterialUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.CreateCornerDimensions(doc)
    End Sub
End Class
