Friend NotInheritable Class Section5InputWriter
    ''' <summary>
    ''' Assigns value to the given Last's AllowanceInstepGirthSpace property, with no range check.
    ''' </summary>
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceInstepGirthSpace = value
    End Sub
End Class
