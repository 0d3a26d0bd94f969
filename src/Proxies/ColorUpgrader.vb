''' <summary>
''' lineout_scale passes doc to o.BuildLowerGeometry and does nothing else.
''' </summary>
Friend NotInheritable Class ColorUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.BuildLowerGeometry(doc)
    End Sub
End Class
