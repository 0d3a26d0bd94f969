''' <summary>
''' Returns an Insert's HLocalPlane; as a Plane structure it is copied.
''' </summary>
Friend NotInheritable Class Section2PlaneReader
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.HLocalPlane
    End Function
End Class
