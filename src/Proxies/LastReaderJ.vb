''' <summary>
''' Returns AllowanceInstepGirthSock, the same property LastValueReader18 reads.
''' </summary>
Friend NotInheritable Class LastReaderJ
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceInstepGirthSock
    End Function
End Class
