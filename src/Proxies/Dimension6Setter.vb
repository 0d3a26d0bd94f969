''' <summary>
''' Replaces DTCSCenterOffset on an Insert; Dimension6Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension6Setter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTCSCenterOffset = value
    End Sub
End Class
