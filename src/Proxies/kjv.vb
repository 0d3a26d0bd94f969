''' <summary>
''' Returns the Last's TaCSLocalPlane; Plane is a structure, so callers receive a copy.
''' </summary>
Friend NotInheritable Class kjv
    Friend Shared Function appq(o As Last) As Rhino.Geometry.Plane
        Return o.TaCSLocalPlane
    End Function
End Class
