Friend NotInheritable Class Section7PlaneWriter
    ''' <summary>
    ''' Stores value as the Insert's MmLocalPlane; Section7PlaneReader returns that property.
    ''' </summary>
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.MmLocalPlane = value
    End Sub
End Class
