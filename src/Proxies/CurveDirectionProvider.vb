''' <summary>
''' Returns the tangent vector at the start of a curve.
''' </summary>
Friend NotInheritable Class CurveDirectionProvider
    Friend Shared Function GetDirection(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Vector3d
        Return curve.TangentAtStart
    End Function
End Class
