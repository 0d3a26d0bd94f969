Friend NotInheritable Class Section8PlaneReader
    ''' <summary>
    ''' Returns the Insert's TLocalPlane; Plane is a structure, so changes need Section8PlaneWriter.
    ''' </summary>
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.TLocalPlane
    End Function
End Class
