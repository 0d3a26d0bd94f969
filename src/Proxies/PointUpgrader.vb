''' <summary>
''' Forwards to BuildGeometry on the given Last object with the document.
''' </summary>
Friend NotInheritable Class PointUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.BuildGeometry(doc)
    End Sub
End Class
