''' <summary>
''' Answers closedness questions about a curve; both members return the curve's own IsClosed flag
''' unchanged.
''' </summary>
Friend NotInheritable Class GeometryChecks
    Friend Shared Function IsClosed(curve As Rhino.Geometry.Curve) As Boolean
        Return curve.IsClosed
    End Function
    Friend Shared Function IsValid(curve As Rhino.Geometry.Curve) As Boolean
        Return curve.IsClosed
    End Function
End Class
