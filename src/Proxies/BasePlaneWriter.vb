''' <summary>
''' Replaces the HProfileLocalPlane of an Insert, the plane that BasePlaneReader returns.
''' </summary>
Friend NotInheritable Class BasePlaneWriter
    Friend Shared Sub SetPlane(o As Insert, value As Rhino.Geometry.Plane)
        o.HProfileLocalPlane = value
    End Sub
End Class
