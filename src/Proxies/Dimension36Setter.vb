''' <summary>
''' Writes a RadialDimension into DSizeIndex; Dimension36Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension36Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DSizeIndex = value
    End Sub
End Class
