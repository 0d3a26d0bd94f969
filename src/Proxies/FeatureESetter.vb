''' <summary>
''' Apply writes the Boolean into the settings' ShowAngularDimensions flag.
''' </summary>
Friend NotInheritable Class FeatureESetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.ShowAngularDimensions = value
    End Sub
End Class
