''' <summary>
''' Returns the HPosteriorDepth value held by the given Insert object.
''' </summary>
Friend NotInheritable Class StartOffsetReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HPosteriorDepth
    End Function
End Class
