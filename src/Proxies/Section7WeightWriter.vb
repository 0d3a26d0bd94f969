Friend NotInheritable Class Section7WeightWriter
    ''' <summary>
    ''' Assigns value to the Insert's MmDepth, read back through Section7WeightReader.
    ''' </summary>
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.MmDepth = value
    End Sub
End Class
