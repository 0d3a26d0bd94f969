''' <summary>
''' Returns the HProfileLocalPlane of an Insert, the plane that BasePlaneWriter replaces.
''' </summary>
Friend NotInheritable Class BasePlaneReader
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.HProfileLocalPlane
    End Function
End Class
