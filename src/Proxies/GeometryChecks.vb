Friend NotInheritable Class GeometryChecks
    Friend Shared Function IsClosed(curve As Rhino.Geometry.Curve) As Boolean
        Return curve.IsClosed
    End Function
    Friend Shared Function IsValid(geometry As Rhino.Geometry.GeometryBase) As Boolean
        Return geometry.IsValid
    End Function
End Class
