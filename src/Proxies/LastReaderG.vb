''' <summary>
''' Returns AllowanceBallGirthSock, the same property LastValueReader14 reads.
''' </summary>
Friend NotInheritable Class LastReaderG
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallGirthSock
    End Function
End Class
