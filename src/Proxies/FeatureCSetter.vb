''' <summary>
''' Apply writes the Boolean into the settings' ShowSurfacesWhenUpdating flag.
''' </summary>
Friend NotInheritable Class FeatureCSetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.ShowSurfacesWhenUpdating = value
    End Sub
End Class
