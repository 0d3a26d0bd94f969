''' <summary>
''' Sets the HDepth of an Insert to the given Double.
''' </summary>
Friend NotInheritable Class Section2WeightWriter
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.HDepth = value
    End Sub
End Class
