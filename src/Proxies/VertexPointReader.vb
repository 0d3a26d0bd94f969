''' <summary>
''' Returns the vertex's control net point, the same value VertexLocationReader returns.
''' </summary>
Friend NotInheritable Class VertexPointReader
    Friend Shared Function GetControlPoint(vertex As Rhino.Geometry.SubDVertex) As Rhino.Geometry.Point3d
        Return vertex.ControlNetPoint
    End Function
End Class
