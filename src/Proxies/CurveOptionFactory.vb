''' <summary>
''' Supplies the world ZX plane; all four methods return Plane.WorldZX. The X axis of that plane is
''' world Z and its Y axis is world X, so its normal, Z cross X, points along world +Y.
''' </summary>
Friend NotInheritable Class CurveOptionFactory
    Friend Shared Function GetPlane() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldZX
    End Function
    Friend Shared Function Create() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldZX
    End Function
    Friend Shared Function CreatePlane() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldZX
    End Function
    Friend Shared Function uuv() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldZX
    End Function
End Class
