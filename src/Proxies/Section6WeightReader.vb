Friend NotInheritable Class Section6WeightReader
    ''' <summary>
    ''' Returns the Insert's MlDepth, the value Section6WeightWriter sets on that Insert.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MlDepth
    End Function
End Class
