''' <summary>
''' All three methods return the same start tangent, TangentAtStart, which is a unit vector. Unlike
''' CurveTangentReader.Get, none of them reads the curve's end.
''' </summary>
Friend NotInheritable Class CurveTangentProvider
    Friend Shared Function GetTangent(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Vector3d
        Return curve.TangentAtStart
    End Function
    Friend Shared Function GetDirection(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Vector3d
        Return curve.TangentAtStart
    End Function
    Friend Shared Function GetTangentAtStart(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Vector3d
        Return curve.TangentAtStart
    End Function
End Class
