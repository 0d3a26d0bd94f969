Friend NotInheritable Class Section8BlendD
    ''' <summary>
    ''' Returns the Insert's TCSlHeight value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TCSlHeight
    End Function
End Class
