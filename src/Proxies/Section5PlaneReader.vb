Friend NotInheritable Class Section5PlaneReader
    ''' <summary>
    ''' Returns the Insert's A3LocalPlane; Plane is a structure, so changes need
    ''' Section5PlaneWriter.
    ''' </summary>
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.A3LocalPlane
    End Function
End Class
