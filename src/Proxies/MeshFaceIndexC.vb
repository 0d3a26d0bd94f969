''' <summary>
''' aylr returns C, the index of the face's third vertex.
''' </summary>
Friend NotInheritable Class MeshFaceIndexC
    Friend Shared Function aylr(face As Rhino.Geometry.MeshFace) As Integer
        Return face.C
    End Function
End Class
