''' <summary>
''' Three members that each move the SubD vertex's control net point to the given position through
''' SetControlNetPoint and return its success flag. The clearNeighborhoodCache argument is passed
''' through unchanged and decides whether cached data around the vertex is cleared.
''' </summary>
Friend NotInheritable Class VertexMover
    Friend Shared Function Invoke(v As Rhino.Geometry.SubDVertex, point As Rhino.Geometry.Point3d, clearNeighborhoodCache As Boolean) As Boolean
        Return v.SetControlNetPoint(point, clearNeighborhoodCache)
    End Function
    Friend Shared Function Move(v As Rhino.Geometry.SubDVertex, position As Rhino.Geometry.Point3d, clearNeighborhoodCache As Boolean) As Boolean
        Return v.SetControlNetPoint(position, clearNeighborhoodCache)
    End Function
    Friend Shared Function SetControlPoint(v As Rhino.Geometry.SubDVertex, point As Rhino.Geometry.Point3d, clearNeighborhoodCache As Boolean) As Boolean
        Return v.SetControlNetPoint(point, clearNeighborhoodCache)
    End Function
End Class
