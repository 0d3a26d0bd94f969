Friend NotInheritable Class frt
    ''' <summary>
    ''' Returns the Insert object's MmDepth value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function agfs(o As Insert) As Double
        Return o.MmDepth
    End Function
End Class
