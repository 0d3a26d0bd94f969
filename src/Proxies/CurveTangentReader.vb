''' <summary>
''' Get returns the curve's end tangent, TangentAtEnd, rather than its start tangent.
''' </summary>
Friend NotInheritable Class CurveTangentReader
    Friend Shared Function [Get](curve As Rhino.Geometry.Curve) As Rhino.Geometry.Vector3d
        Return curve.TangentAtEnd
    End Function
End Class
