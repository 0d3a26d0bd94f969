''' <summary>
''' Replaces DA3CSCenterOffset on an Insert; Dimension3Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension3Setter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3CSCenterOffset = value
    End Sub
End Class
