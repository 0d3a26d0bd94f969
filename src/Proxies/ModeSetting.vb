''' <summary>
''' Returns the document settings' SmoothingMode flag, which ModeSettingWriter assigns.
''' </summary>
Friend NotInheritable Class ModeSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.SmoothingMode
    End Function
End Class
