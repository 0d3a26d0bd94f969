''' <summary>
''' Returns the StartHeight number held by the given Insert object.
''' </summary>
Friend NotInheritable Class StartHeightReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.StartHeight
    End Function
End Class
