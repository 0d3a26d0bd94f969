Friend NotInheritable Class ftd
    ''' <summary>
    ''' Returns the Insert object's MlCSmHeight value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function agim(o As Insert) As Double
        Return o.MlCSmHeight
    End Function
End Class
