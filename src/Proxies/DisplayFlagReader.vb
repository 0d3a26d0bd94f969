''' <summary>
''' Reports whether BuildInsertSurface is set in the given DocumentSettings instance.
''' </summary>
Friend NotInheritable Class DisplayFlagReader
    Friend Shared Function IsSet(settings As DocumentSettings) As Boolean
        Return settings.BuildInsertSurface
    End Function
End Class
