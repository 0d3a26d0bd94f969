Friend NotInheritable Class Section8PlaneWriter
    ''' <summary>
    ''' Stores value as the Insert's TLocalPlane; Section8PlaneReader returns that property.
    ''' </summary>
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.TLocalPlane = value
    End Sub
End Class
