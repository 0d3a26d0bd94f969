''' <summary>
''' Returns the vertex's point on the SubD surface, computed by SurfacePoint.
''' </summary>
Friend NotInheritable Class VertexSurfacePointReader
    Friend Shared Function GetSurfacePoint(vertex As Rhino.Geometry.SubDVertex) As Rhino.Geometry.Point3d
        Return vertex.SurfacePoint()
    End Function
End Class
