''' <summary>
''' Returns the Point3d location held by a Rhino.Geometry.Point object.
''' </summary>
Friend NotInheritable Class PointObjectLocator
    Friend Shared Function uwz(point As Rhino.Geometry.Point) As Rhino.Geometry.Point3d
        Return point.Location
    End Function
End Class

