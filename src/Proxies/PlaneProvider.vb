''' <summary>
''' Reads an Insert's A2LocalPlane; GetPlane and GetBasePlane return the same value.
''' </summary>
Friend NotInheritable Class PlaneProvider
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.A2LocalPlane
    End Function
    Friend Shared Function GetBasePlane(o As Insert) As Rhino.Geometry.Plane
        Return o.A2LocalPlane
    End Function
End Class
