Friend NotInheritable Class Section6PlaneReader
    ''' <summary>
    ''' Returns the Insert's MlLocalPlane; Plane is a structure, so changes need
    ''' Section6PlaneWriter.
    ''' </summary>
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.MlLocalPlane
    End Function
End Class
