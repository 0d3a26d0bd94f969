Friend NotInheritable Class Section8BlendC
    ''' <summary>
    ''' Returns the Insert's TCSmHeight value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TCSmHeight
    End Function
End Class
