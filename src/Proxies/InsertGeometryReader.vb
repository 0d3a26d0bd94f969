Friend NotInheritable Class InsertGeometryReader
    Friend Shared Function GetGeometry(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
End Class
