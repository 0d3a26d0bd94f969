Friend NotInheritable Class ftj
    ''' <summary>
    ''' Returns the Insert object's MmCSlHeight value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function agiy(o As Insert) As Double
        Return o.MmCSlHeight
    End Function
End Class
