''' <summary>
''' Sets an Insert's A2LocalPlane to the given Plane value.
''' </summary>
Friend NotInheritable Class Section4PlaneWriter
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.A2LocalPlane = value
    End Sub
End Class
