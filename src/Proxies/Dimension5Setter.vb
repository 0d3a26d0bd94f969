''' <summary>
''' Replaces DMmCSCenterOffset on an Insert; Dimension5Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension5Setter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMmCSCenterOffset = value
    End Sub
End Class
