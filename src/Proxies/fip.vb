Friend NotInheritable Class fip
    ''' <summary>
    ''' Returns the Insert object's MlCSlCPInner value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function afnm(o As Insert) As Double
        Return o.MlCSlCPInner
    End Function
End Class
