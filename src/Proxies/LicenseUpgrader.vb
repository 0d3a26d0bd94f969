''' <summary>
''' Has the same lineout_scale signature as LayerUpgrader but calls ApplyLinearDimensionsAlt
''' instead.
''' </summary>
Friend NotInheritable Class LicenseUpgrader
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.ApplyLinearDimensionsAlt(doc)
    End Sub
End Class
