''' <summary>
''' Two classes read a single coordinate. PointXReader2 returns the X of a double-precision Point3d
''' through five identical methods. PointXReader returns the Y of a single-precision Point3f as a
''' Single.
''' </summary>
Friend NotInheritable Class PointXReader2
    Friend Shared Function GetX(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.X
    End Function
    Friend Shared Function X(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.X
    End Function
    Friend Shared Function Read(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.X
    End Function
    Friend Shared Function GetValue(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.X
    End Function
    Friend Shared Function Invoke(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.X
    End Function
End Class
''' <summary>
''' Takes a Point3f and returns a Single, unlike PointXReader2, which returns a Double; for vertex
''' (1,2,3) it returns 2.
''' </summary>
Friend NotInheritable Class PointXReader
    Friend Shared Function Read(vertex As Rhino.Geometry.Point3f) As Single
        Return vertex.Y
    End Function
End Class
