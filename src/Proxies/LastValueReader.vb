Friend NotInheritable Class LastValueReader
    Friend Shared Function Read(o As Last) As Double
        Return o.OverallLastLength
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OverallLastLength
    End Function
End Class
