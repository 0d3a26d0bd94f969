''' <summary>
''' IsSet returns the settings' HeelHeightAuto flag unchanged.
''' </summary>
Friend NotInheritable Class FeatureCheckA
    Friend Shared Function IsSet(s As DocumentSettings) As Boolean
        Return s.HeelHeightAuto
    End Function
End Class
