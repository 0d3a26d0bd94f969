Friend NotInheritable Class Section5WeightWriter
    ''' <summary>
    ''' Assigns value to the Insert's A3Depth, read back through Section5WeightReader.
    ''' </summary>
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.A3Depth = value
    End Sub
End Class
