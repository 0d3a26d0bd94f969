Friend NotInheritable Class Section5TotalWriter
    ''' <summary>
    ''' Assigns value to the Last's AllowanceInstepGirth, read back by Section5ResultReader.
    ''' </summary>
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceInstepGirth = value
    End Sub
End Class
