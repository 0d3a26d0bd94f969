''' <summary>
''' Writes a RadialDimension into DLength; Dimension38Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension38Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DLength = value
    End Sub
End Class
