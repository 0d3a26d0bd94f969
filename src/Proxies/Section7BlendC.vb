Friend NotInheritable Class Section7BlendC
    ''' <summary>
    ''' Returns the Insert's MmCSmHeight value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmCSmHeight
    End Function
End Class
