''' <summary>
''' Sets an Insert's HContactLocalPlane to the given Plane value.
''' </summary>
Friend NotInheritable Class Section1PlaneWriter
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.HContactLocalPlane = value
    End Sub
End Class
