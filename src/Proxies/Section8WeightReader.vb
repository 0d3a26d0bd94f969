Friend NotInheritable Class Section8WeightReader
    ''' <summary>
    ''' Returns the Insert's TDepth, the value Section8WeightWriter sets on that Insert.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TDepth
    End Function
End Class
