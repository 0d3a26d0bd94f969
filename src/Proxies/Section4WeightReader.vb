''' <summary>
''' Returns an Insert's A2Depth value; Section4WeightWriter sets it.
''' </summary>
Friend NotInheritable Class Section4WeightReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2Depth
    End Function
End Class
