Friend NotInheritable Class Section8BlendA
    ''' <summary>
    ''' Returns the Insert's TCSmAngle value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TCSmAngle
    End Function
End Class
