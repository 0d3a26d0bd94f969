''' <summary>
''' Replaces DA2CSCenterOffset on an Insert; Dimension2Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension2Setter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2CSCenterOffset = value
    End Sub
End Class
