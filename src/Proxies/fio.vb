Friend NotInheritable Class fio
    ''' <summary>
    ''' Returns the Insert object's MlCSmCPOuter value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function afnk(o As Insert) As Double
        Return o.MlCSmCPOuter
    End Function
End Class
