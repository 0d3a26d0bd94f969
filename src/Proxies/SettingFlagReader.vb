''' <summary>
''' Returns the document's JoinLastWithBottom flag, which SettingsFlagWriter.SetFlag writes.
''' </summary>
Friend NotInheritable Class SettingFlagReader
    Friend Shared Function IsEnabled(settings As DocumentSettings) As Boolean
        Return settings.JoinLastWithBottom
    End Function
End Class
