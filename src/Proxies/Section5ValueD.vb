Friend NotInheritable Class Section5ValueD
    ''' <summary>
    ''' Returns the Insert's A3CSlCPOuter value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSlCPOuter
    End Function
End Class
