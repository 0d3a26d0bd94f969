Friend NotInheritable Class Section5ValueE
    ''' <summary>
    ''' Returns the Insert's A3CSmCPTangent value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3CSmCPTangent
    End Function
End Class
