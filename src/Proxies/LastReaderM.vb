''' <summary>
''' Returns AllowanceLengthSock, the same property LastValueReader12 reads.
''' </summary>
Friend NotInheritable Class LastReaderM
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceLengthSock
    End Function
End Class
