''' <summary>
''' Five shared members, each passing both vectors straight to Vector3d.VectorAngle and returning
''' its result, the angle between them in radians. Only the member name differs. For example,
''' (1,0,0) and (0,1,0) give π/2, about 1.5708, and (1,0,0) and (-1,0,0) give π.
''' </summary>
Friend NotInheritable Class VectorAngleCalculator
    Friend Shared Function GetAngle(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Double
        Return Rhino.Geometry.Vector3d.VectorAngle(a, b)
    End Function
    Friend Shared Function Angle(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Double
        Return Rhino.Geometry.Vector3d.VectorAngle(a, b)
    End Function
    Friend Shared Function Calculate(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Double
        Return Rhino.Geometry.Vector3d.VectorAngle(a, b)
    End Function
    Friend Shared Function Invoke(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Double
        Return Rhino.Geometry.Vector3d.VectorAngle(a, b)
    End Function
    Friend Shared Function Compute(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Double
        Return Rhino.Geometry.Vector3d.VectorAngle(a, b)
    End Function
End Class
