Friend NotInheritable Class BoundingBoxCenter
    ''' <summary>
    ''' Returns the bounding box's Center point, the midpoint between its Min and Max corners.
    ''' </summary>
    Friend Shared Function GetCenter(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Center
    End Function
End Class
