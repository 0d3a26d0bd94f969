Friend NotInheritable Class Section8ValueC
    ''' <summary>
    ''' Returns the Insert's TCSlCPInner value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TCSlCPInner
    End Function
End Class
