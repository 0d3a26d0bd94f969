''' <summary>
''' Returns the BuildInsertBody flag from the document settings unchanged.
''' </summary>
Friend NotInheritable Class ReloadFlagReader
    Friend Shared Function IsSet(settings As DocumentSettings) As Boolean
        Return settings.BuildInsertBody
    End Function
End Class
