''' <summary>
''' Returns an Insert's HDepth value; Section2WeightWriter sets it.
''' </summary>
Friend NotInheritable Class Section2WeightReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HDepth
    End Function
End Class
