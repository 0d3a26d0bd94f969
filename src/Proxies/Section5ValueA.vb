Friend NotInheritable Class Section5ValueA
    ''' <summary>
    ''' Returns the Insert's A3CSmCPInner value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSmCPInner
    End Function
End Class
