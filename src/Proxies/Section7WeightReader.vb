Friend NotInheritable Class Section7WeightReader
    ''' <summary>
    ''' Returns the Insert's MmDepth, the value Section7WeightWriter sets on that Insert.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MmDepth
    End Function
End Class
