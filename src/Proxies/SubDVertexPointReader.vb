''' <summary>
''' Returns the vertex's control net point, not its limit surface point.
''' </summary>
Friend NotInheritable Class SubDVertexPointReader
    Friend Shared Function GetPoint(vertex As Rhino.Geometry.SubDVertex) As Rhino.Geometry.Point3d
        Return vertex.ControlNetPoint
    End Function
End Class
