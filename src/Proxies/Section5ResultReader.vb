Friend NotInheritable Class Section5ResultReader
    ''' <summary>
    ''' Reads AllowanceInstepGirth from the Last, the property Section5TotalWriter assigns.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceInstepGirth
    End Function
End Class
