''' <summary>
''' ayln returns A, the index of the face's first vertex.
''' </summary>
Friend NotInheritable Class MeshFaceIndexA
    Friend Shared Function ayln(face As Rhino.Geometry.MeshFace) As Integer
        Return face.A
    End Function
End Class
