''' <summary>
''' Reports the settings' BuildInsertSurface flag through IsSet.
''' </summary>
Friend NotInheritable Class SeamFlagReader
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.BuildInsertSurface
    End Function
End Class
