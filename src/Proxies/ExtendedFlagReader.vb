Friend NotInheritable Class ExtendedFlagReader
    Friend Shared Function GetFlag(o As DocumentSettings) As Boolean
        Return o.UpdateComponentBody
    End Function
End Class
