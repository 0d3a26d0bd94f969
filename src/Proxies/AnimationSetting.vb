''' <summary>
''' IsAnimated returns the settings' AnimateViewChange flag unchanged.
''' </summary>
Friend NotInheritable Class AnimationSetting
    Friend Shared Function IsAnimated(s As DocumentSettings) As Boolean
        Return s.AnimateViewChange
    End Function
End Class
