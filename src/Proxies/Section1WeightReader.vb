''' <summary>
''' Returns an Insert's HContactDepth; Section1WeightWriter sets that value.
''' </summary>
Friend NotInheritable Class Section1WeightReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HContactDepth
    End Function
End Class
