Friend NotInheritable Class Section7BlendD
    ''' <summary>
    ''' Returns the Insert's MmCSlHeight value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmCSlHeight
    End Function
End Class
