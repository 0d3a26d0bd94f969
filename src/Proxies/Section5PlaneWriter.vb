Friend NotInheritable Class Section5PlaneWriter
    ''' <summary>
    ''' Stores value as the Insert's A3LocalPlane; later reads through Section5PlaneReader see it.
    ''' </summary>
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.A3LocalPlane = value
    End Sub
End Class
