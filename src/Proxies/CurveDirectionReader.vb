''' <summary>
''' Returns the tangent vector at the end of a curve.
''' </summary>
Friend NotInheritable Class CurveDirectionReader
    Friend Shared Function GetDirection(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Vector3d
        Return curve.TangentAtEnd
    End Function
End Class
