Friend NotInheritable Class Section8ValueD
    ''' <summary>
    ''' Returns the Insert's TCSlCPOuter value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TCSlCPOuter
    End Function
End Class
