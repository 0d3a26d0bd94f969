Friend NotInheritable Class Section5StartWriter
    ''' <summary>
    ''' Assigns value to the Last's AllowanceInstepGirthSock, read back by Section5StartReader.
    ''' </summary>
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceInstepGirthSock = value
    End Sub
End Class
