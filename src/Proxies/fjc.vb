Friend NotInheritable Class fjc
    ''' <summary>
    ''' Returns the Insert object's MmCSlCPOuter value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function afom(o As Insert) As Double
        Return o.MmCSlCPOuter
    End Function
End Class
