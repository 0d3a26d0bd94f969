Friend NotInheritable Class Section5StartReader
    ''' <summary>
    ''' Reads AllowanceInstepGirthSock from the Last, the property Section5StartWriter assigns.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceInstepGirthSock
    End Function
End Class
