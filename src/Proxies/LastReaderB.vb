''' <summary>
''' Returns AllowanceHeelWidthSock, the same property LastValueReader08 reads.
''' </summary>
Friend NotInheritable Class LastReaderB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceHeelWidthSock
    End Function
End Class
