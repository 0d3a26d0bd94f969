Friend NotInheritable Class fja
    ''' <summary>
    ''' Returns the Insert object's MmCSmCPOuter value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function afoi(o As Insert) As Double
        Return o.MmCSmCPOuter
    End Function
End Class
