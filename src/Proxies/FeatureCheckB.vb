''' <summary>
''' IsSet returns the settings' BallWidthAuto flag unchanged.
''' </summary>
Friend NotInheritable Class FeatureCheckB
    Friend Shared Function IsSet(s As DocumentSettings) As Boolean
        Return s.BallWidthAuto
    End Function
End Class
