''' <summary>
''' Returns a Last's TCSFLocalPlane as stored.
''' </summary>
Friend NotInheritable Class PlaneHolder01
    Friend Shared Function GetPlane(o As Last) As Rhino.Geometry.Plane
        Return o.TCSFLocalPlane
    End Function
End Class
