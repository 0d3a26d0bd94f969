''' <summary>
''' Sets an Insert's A1LocalPlane to the given Plane value.
''' </summary>
Friend NotInheritable Class Section3PlaneWriter
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.A1LocalPlane = value
    End Sub
End Class
