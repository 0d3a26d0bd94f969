Friend NotInheritable Class Section8ValueA
    ''' <summary>
    ''' Returns the Insert's TCSmCPInner value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TCSmCPInner
    End Function
End Class
