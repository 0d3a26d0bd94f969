''' <summary>
''' Returns the world YZ plane, the plane where x equals zero, on every call.
''' </summary>
Friend NotInheritable Class MirrorPlaneSource
    Friend Shared Function GetPlane() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldYZ
    End Function
End Class
