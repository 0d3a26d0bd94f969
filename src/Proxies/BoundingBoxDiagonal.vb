Friend NotInheritable Class BoundingBoxDiagonal
    ''' <summary>
    ''' Returns Max minus Min as a vector, so its X, Y and Z are the box's extents.
    ''' </summary>
    Friend Shared Function Invoke(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Vector3d
        Return box.Diagonal
    End Function
End Class
