Friend NotInheritable Class frs
    ''' <summary>
    ''' Returns the Insert object's MlDepth value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function agfq(o As Insert) As Double
        Return o.MlDepth
    End Function
End Class
