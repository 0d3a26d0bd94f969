''' <summary>
''' Apply writes the Boolean into the settings' ShowLinearDimensions flag.
''' </summary>
Friend NotInheritable Class FeatureDSetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.ShowLinearDimensions = value
    End Sub
End Class
