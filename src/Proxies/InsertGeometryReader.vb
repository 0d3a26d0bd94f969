Friend NotInheritable Class InsertGeometryReader
    Friend Shared Function GetGeometry(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
    Friend Shared Function Read(ByVal s As Insert) As Rhino.Geometry.GeometryBase
        Return s.TopEdge
    End Function
End Class
