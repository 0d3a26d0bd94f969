''' <summary>
''' Every member, whatever its name, returns the same Max corner of the box, the one with the
''' largest X, Y and Z. This includes GetCenter; BoundingBoxCenter is the class that returns Center.
''' The Min corner comes from BoundingBoxMin.
''' </summary>
Friend NotInheritable Class BoundingBoxCurveReader
    Friend Shared Function GetMax(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Max
    End Function
    Friend Shared Function Read(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Max
    End Function
    Friend Shared Function tnc(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Max
    End Function
    Friend Shared Function GetPoint(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Max
    End Function
    Friend Shared Function GetCenter(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Max
    End Function
    Friend Shared Function Invoke(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Max
    End Function
    Friend Shared Function GetCorner(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Max
    End Function
End Class
