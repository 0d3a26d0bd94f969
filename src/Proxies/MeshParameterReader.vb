''' <summary>
''' Returns the mesh point's T array, which holds the point's parameters on its face.
''' </summary>
Friend NotInheritable Class MeshParameterReader
    Friend Shared Function aylj(meshPoint As Rhino.Geometry.MeshPoint) As Double()
        Return meshPoint.T
    End Function
End Class
