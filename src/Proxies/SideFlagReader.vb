Friend NotInheritable Class SideFlagReader
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.BuildInsertBody
    End Function
End Class
