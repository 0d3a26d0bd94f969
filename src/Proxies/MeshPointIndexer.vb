''' <summary>
''' Returns the index of the mesh face that the given mesh point lies on.
''' </summary>
Friend NotInheritable Class MeshPointIndexer
    Friend Shared Function aylf(meshPoint As Rhino.Geometry.MeshPoint) As Integer
        Return meshPoint.FaceIndex
    End Function
End Class
