''' <summary>
''' Returns the UpdateInsert flag of a DocumentSettings object, which InsertUpdateSettingWriter
''' sets.
''' </summary>
Friend NotInheritable Class InsertUpdateSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.UpdateInsert
    End Function
End Class
