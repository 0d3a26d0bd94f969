''' <summary>
''' Returns the tangent vector at the curve's start, not at its end.
''' </summary>
Friend NotInheritable Class TangentReader
    Friend Shared Function GetTangent(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Vector3d
        Return curve.TangentAtStart
    End Function
End Class
