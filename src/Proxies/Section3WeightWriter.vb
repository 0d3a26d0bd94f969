''' <summary>
''' Sets the A1Depth of an Insert to the given Double.
''' </summary>
Friend NotInheritable Class Section3WeightWriter
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.A1Depth = value
    End Sub
End Class
