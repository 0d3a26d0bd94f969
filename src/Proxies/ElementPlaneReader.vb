''' <summary>
''' Returns the InstepGirthLocalPlane of a Last as a Rhino Plane.
''' </summary>
Friend NotInheritable Class ElementPlaneReader
    Friend Shared Function ueb(o As Last) As Rhino.Geometry.Plane
        Return o.InstepGirthLocalPlane
    End Function
End Class
