Friend NotInheritable Class InsertGeometryReader
    Friend Shared Function Read(ByVal s As Insert) As Rhino.Geometry.GeometryBase
        Return s.TopEdge
    End Function
End Class
