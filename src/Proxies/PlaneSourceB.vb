''' <summary>
''' Returns a Last's Arch1GirthLocalPlane as stored.
''' </summary>
Friend NotInheritable Class PlaneSourceB
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.Arch1GirthLocalPlane
    End Function
End Class
