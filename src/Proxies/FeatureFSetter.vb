''' <summary>
''' Apply writes the Boolean into the settings' ShowRadialDimensions flag.
''' </summary>
Friend NotInheritable Class FeatureFSetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.ShowRadialDimensions = value
    End Sub
End Class
