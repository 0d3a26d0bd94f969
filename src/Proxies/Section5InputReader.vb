Friend NotInheritable Class Section5InputReader
    ''' <summary>
    ''' Reads the AllowanceInstepGirthSpace value from the given Last and returns it unchanged.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceInstepGirthSpace
    End Function
End Class
