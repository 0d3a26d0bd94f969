''' <summary>
''' Every member, tms included, returns the box's Min corner, the one with the smallest X, Y and Z.
''' The Max corner comes from BoundingBoxCurveReader. Min and Max together give the diagonal that
''' BoundingBoxDiagonal returns.
''' </summary>
Friend NotInheritable Class BoundingBoxMin
    Friend Shared Function GetMin(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Min
    End Function
    Friend Shared Function [Get](box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Min
    End Function
    Friend Shared Function GetPoint(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Min
    End Function
    Friend Shared Function Invoke(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Min
    End Function
    Friend Shared Function tms(box As Rhino.Geometry.BoundingBox) As Rhino.Geometry.Point3d
        Return box.Min
    End Function
End Class
