Friend NotInheritable Class SectionSetting
    ''' <summary>
    ''' Returns the UpdateGirths flag from the given DocumentSettings, as set by
    ''' SectionSettingWriter.
    ''' </summary>
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.UpdateGirths
    End Function
End Class
