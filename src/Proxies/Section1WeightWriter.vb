''' <summary>
''' Sets the HContactDepth of an Insert to the given Double.
''' </summary>
Friend NotInheritable Class Section1WeightWriter
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.HContactDepth = value
    End Sub
End Class
