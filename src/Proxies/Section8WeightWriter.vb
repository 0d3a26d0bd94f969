Friend NotInheritable Class Section8WeightWriter
    ''' <summary>
    ''' Assigns value to the Insert's TDepth, read back through Section8WeightReader.
    ''' </summary>
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.TDepth = value
    End Sub
End Class
