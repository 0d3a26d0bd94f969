Friend NotInheritable Class fiz
    ''' <summary>
    ''' Returns the Insert object's MmCSmCPInner value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function afog(o As Insert) As Double
        Return o.MmCSmCPInner
    End Function
End Class
