Friend NotInheritable Class PlaneFactory2
    Friend Shared Function Create() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldXY
    End Function
    Friend Shared Function GetPlane() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldXY
    End Function
End Class
