Friend NotInheritable Class fiq
    ''' <summary>
    ''' Returns the Insert object's MlCSlCPOuter value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function afno(o As Insert) As Double
        Return o.MlCSlCPOuter
    End Function
End Class
