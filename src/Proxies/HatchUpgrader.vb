''' <summary>
''' Passes the document to the Last's BuildAnnotation method and returns nothing.
''' </summary>
Friend NotInheritable Class HatchUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.BuildAnnotation(doc)
    End Sub
End Class
