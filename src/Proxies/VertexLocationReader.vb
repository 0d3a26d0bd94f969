''' <summary>
''' Returns the vertex's control net point, not the surface point that VertexSurfacePointReader
''' returns.
''' </summary>
Friend NotInheritable Class VertexLocationReader
    Friend Shared Function Read(v As Rhino.Geometry.SubDVertex) As Rhino.Geometry.Point3d
        Return v.ControlNetPoint
    End Function
End Class
