Friend NotInheritable Class Section5ValueF
    ''' <summary>
    ''' Returns the Insert's A3CSmCPNormal value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSmCPNormal
    End Function
End Class
