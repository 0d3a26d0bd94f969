''' <summary>
''' Returns the Insert's HProfileCSLength as a Double, unchanged, exactly as stored.
''' </summary>
Friend NotInheritable Class OffsetLengthReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HProfileCSLength
    End Function
End Class
