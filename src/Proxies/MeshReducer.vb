''' <summary>
''' Asks the mesh to reduce itself in place toward desiredPolygonCount, passing the distortion,
''' accuracy, size-normalising and threading options straight through. Returns whether the reduction
''' succeeded.
''' </summary>
Friend NotInheritable Class MeshReducer
    Friend Shared Function Reduce(mesh As Rhino.Geometry.Mesh, desiredPolygonCount As Integer, allowDistortion As Boolean, accuracy As Integer, normalizeSize As Boolean, threaded As Boolean) As Boolean
        Return mesh.Reduce(desiredPolygonCount, allowDistortion, accuracy, normalizeSize, threaded)
    End Function
End Class
