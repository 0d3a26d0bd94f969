''' <summary>
''' Sets the A2Depth of an Insert to the given Double.
''' </summary>
Friend NotInheritable Class Section4WeightWriter
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.A2Depth = value
    End Sub
End Class
