''' <summary>
''' GetGeometry returns TopEdge typed as a NurbsCurve, while Read returns the same TopEdge widened
''' to GeometryBase.
''' </summary>
Friend NotInheritable Class InsertGeometryReader
    Friend Shared Function GetGeometry(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TopEdge
    End Function
    Friend Shared Function Read(ByVal s As Insert) As Rhino.Geometry.GeometryBase
        Return s.TopEdge
    End Function
End Class
