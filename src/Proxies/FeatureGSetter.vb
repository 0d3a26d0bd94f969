''' <summary>
''' Apply writes the Boolean into the settings' ShowControlPointSpacingDimensions flag.
''' </summary>
Friend NotInheritable Class FeatureGSetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.ShowControlPointSpacingDimensions = value
    End Sub
End Class
