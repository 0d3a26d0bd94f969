Friend NotInheritable Class fin
    ''' <summary>
    ''' Returns the Insert object's MlCSmCPInner value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function afni(o As Insert) As Double
        Return o.MlCSmCPInner
    End Function
End Class
