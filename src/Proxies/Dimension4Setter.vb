''' <summary>
''' Replaces DMlCSCenterOffset on an Insert; Dimension4Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension4Setter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMlCSCenterOffset = value
    End Sub
End Class
