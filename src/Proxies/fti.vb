Friend NotInheritable Class fti
    ''' <summary>
    ''' Returns the Insert object's MmCSmHeight value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function agiw(o As Insert) As Double
        Return o.MmCSmHeight
    End Function
End Class
