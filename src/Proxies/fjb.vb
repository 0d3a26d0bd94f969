Friend NotInheritable Class fjb
    ''' <summary>
    ''' Returns the Insert object's MmCSlCPInner value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function afok(o As Insert) As Double
        Return o.MmCSlCPInner
    End Function
End Class
