Friend NotInheritable Class fte
    ''' <summary>
    ''' Returns the Insert object's MlCSlHeight value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function agio(o As Insert) As Double
        Return o.MlCSlHeight
    End Function
End Class
