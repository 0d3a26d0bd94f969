''' <summary>
''' Reads the document's BuildInsertBody Boolean setting for the caller.
''' </summary>
Friend NotInheritable Class SettingReaderAM
    Friend Shared Function Read(ByVal s As DocumentSettings) As Boolean
        Return s.BuildInsertBody
    End Function
End Class
