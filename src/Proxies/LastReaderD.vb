''' <summary>
''' Returns AllowanceBallWidthSock, the same property LastValueReader10 reads.
''' </summary>
Friend NotInheritable Class LastReaderD
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallWidthSock
    End Function
End Class
