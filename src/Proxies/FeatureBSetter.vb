''' <summary>
''' Apply writes the Boolean into the settings' ISCLbxyEditingFromWedgeAngle property.
''' </summary>
Friend NotInheritable Class FeatureBSetter
    Friend Shared Sub Apply(ByVal s As DocumentSettings, ByVal value As Boolean)
        s.ISCLbxyEditingFromWedgeAngle = value
    End Sub
End Class
