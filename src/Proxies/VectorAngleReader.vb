''' <summary>
''' Returns Vector3d.VectorAngle of the two vectors, the angle between them in radians.
''' </summary>
Friend NotInheritable Class VectorAngleReader
    Friend Shared Function GetAngle(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Double
        Return Rhino.Geometry.Vector3d.VectorAngle(a, b)
    End Function
End Class
