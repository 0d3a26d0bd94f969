''' <summary>
''' Writes a RadialDimension into DWidthIndex; Dimension37Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension37Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DWidthIndex = value
    End Sub
End Class
