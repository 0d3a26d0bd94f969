''' <summary>
''' Reads the Z coordinate of a Point3d; the five functions are interchangeable and ignore X and Y.
''' Example: for the point (1, 2, 7.5) each returns 7.5.
''' </summary>
Friend NotInheritable Class CoordinateZ
    Friend Shared Function GetZ(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.Z
    End Function
    Friend Shared Function GetValue(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.Z
    End Function
    Friend Shared Function Z(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.Z
    End Function
    Friend Shared Function Invoke(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.Z
    End Function
    Friend Shared Function Read(ByVal point As Rhino.Geometry.Point3d) As Double
        Return point.Z
    End Function
End Class
