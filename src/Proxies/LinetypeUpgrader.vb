''' <summary>
''' lineout_scale passes the document to CreateAnnotations on the given Last.
''' </summary>
Friend NotInheritable Class LinetypeUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.CreateAnnotations(doc)
    End Sub
End Class
