''' <summary>
''' aylt returns D, the index of the fourth vertex, which equals C for triangles.
''' </summary>
Friend NotInheritable Class MeshFaceIndexD
    Friend Shared Function aylt(face As Rhino.Geometry.MeshFace) As Integer
        Return face.D
    End Function
End Class
