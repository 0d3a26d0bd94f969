Friend NotInheritable Class Section5ValueB
    ''' <summary>
    ''' Returns the Insert's A3CSmCPOuter value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSmCPOuter
    End Function
End Class
