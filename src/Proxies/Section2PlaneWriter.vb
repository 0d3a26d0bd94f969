''' <summary>
''' Sets an Insert's HLocalPlane to the given Plane value.
''' </summary>
Friend NotInheritable Class Section2PlaneWriter
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.HLocalPlane = value
    End Sub
End Class
