''' <summary>
''' Returns the Y coordinate of a Point3d as a Double through five identical methods; the point is a
''' structure passed ByVal, so the caller's value never changes. For (1,2,3) each returns 2.
''' </summary>
Friend NotInheritable Class PointYReader2
    Friend Shared Function GetY(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.Y
    End Function
    Friend Shared Function Y(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.Y
    End Function
    Friend Shared Function Read(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.Y
    End Function
    Friend Shared Function GetValue(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.Y
    End Function
    Friend Shared Function Invoke(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.Y
    End Function
End Class
