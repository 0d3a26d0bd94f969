Friend NotInheritable Class Section7PlaneReader
    ''' <summary>
    ''' Returns the Insert's MmLocalPlane; Plane is a structure, so changes need
    ''' Section7PlaneWriter.
    ''' </summary>
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.MmLocalPlane
    End Function
End Class
