Friend NotInheritable Class Section5WeightReader
    ''' <summary>
    ''' Returns the Insert's A3Depth, the value Section5WeightWriter sets on that Insert.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A3Depth
    End Function
End Class
