''' <summary>
''' Returns an Insert's TAnteriorDepth value as a Double, unchanged.
''' </summary>
Friend NotInheritable Class EndOffsetReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TAnteriorDepth
    End Function
End Class
