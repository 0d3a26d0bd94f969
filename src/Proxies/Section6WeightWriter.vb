Friend NotInheritable Class Section6WeightWriter
    ''' <summary>
    ''' Assigns value to the Insert's MlDepth, read back through Section6WeightReader.
    ''' </summary>
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.MlDepth = value
    End Sub
End Class
