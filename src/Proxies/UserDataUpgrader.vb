''' <summary>
''' Asks the last to run BuildPlanarFeatures against the given document.
''' </summary>
Friend NotInheritable Class UserDataUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.BuildPlanarFeatures(doc)
    End Sub
End Class
