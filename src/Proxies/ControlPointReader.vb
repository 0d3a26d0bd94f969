Friend NotInheritable Class ControlPointReader2
    Friend Shared Function GetLocation(ByVal point As Rhino.Geometry.ControlPoint) As Rhino.Geometry.Point3d
        Return point.Location
    End Function
    Friend Shared Function vou(ByVal point As Rhino.Geometry.ControlPoint) As Rhino.Geometry.Point3d
        Return point.Location
    End Function
    Friend Shared Function ReadLocation(ByVal point As Rhino.Geometry.ControlPoint) As Rhino.Geometry.Point3d
        Return point.Location
    End Function
End Class
