Friend NotInheritable Class Section5ValueC
    ''' <summary>
    ''' Returns the Insert's A3CSlCPInner value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSlCPInner
    End Function
End Class
