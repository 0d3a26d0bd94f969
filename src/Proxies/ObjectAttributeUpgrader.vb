''' <summary>
''' Despite its name, lineout_scale simply calls BuildCurveFeatures on the Last, passing the Rhino
''' document along.
''' </summary>
Friend NotInheritable Class ObjectAttributeUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.BuildCurveFeatures(doc)
    End Sub
End Class
