''' <summary>
''' Reads the UpdateComponentBody flag from DocumentSettings; BaseUpdateSettingWriter sets it.
''' </summary>
Friend NotInheritable Class BaseUpdateSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.UpdateComponentBody
    End Function
End Class
