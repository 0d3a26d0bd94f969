''' <summary>
''' PointFactory2 returns a plane's origin point; GetOrigin and Invoke are identical.
''' </summary>
Friend NotInheritable Class PointFactory2
    Friend Shared Function GetOrigin(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Point3d
        Return plane.Origin
    End Function
    Friend Shared Function Invoke(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Point3d
        Return plane.Origin
    End Function
End Class
''' <summary>
''' Returns a control's Location, its upper-left corner in its parent's client coordinates.
''' </summary>
Friend NotInheritable Class PointFactory
    Friend Shared Function GetLocation(c As Control) As System.Drawing.Point
        Return c.Location
    End Function
End Class
