Friend NotInheritable Class Section8BlendB
    ''' <summary>
    ''' Returns the Insert's TCSlAngle value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TCSlAngle
    End Function
End Class
