Friend NotInheritable Class Section8ValueB
    ''' <summary>
    ''' Returns the Insert's TCSmCPOuter value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TCSmCPOuter
    End Function
End Class
