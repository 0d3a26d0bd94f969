Friend NotInheritable Class Section6PlaneWriter
    ''' <summary>
    ''' Stores value as the Insert's MlLocalPlane; Section6PlaneReader returns that property.
    ''' </summary>
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.MlLocalPlane = value
    End Sub
End Class
