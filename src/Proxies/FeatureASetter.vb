''' <summary>
''' Apply writes the Boolean into the settings' ShowFullCrossSections, which ElementReader reads.
''' </summary>
Friend NotInheritable Class FeatureASetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.ShowFullCrossSections = value
    End Sub
End Class
