''' <summary>
''' Moves the vertex's control net point to position. clearNeighborhoodCache also clears cached data
''' around it. The result reports success.
''' </summary>
Friend NotInheritable Class SubDVertexPointSetter
    Friend Shared Function SetPoint(vertex As Rhino.Geometry.SubDVertex, position As Rhino.Geometry.Point3d, clearNeighborhoodCache As Boolean) As Boolean
        Return vertex.SetControlNetPoint(position, clearNeighborhoodCache)
    End Function
End Class
