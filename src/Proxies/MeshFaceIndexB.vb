''' <summary>
''' aylp returns B, the index of the face's second vertex.
''' </summary>
Friend NotInheritable Class MeshFaceIndexB
    Friend Shared Function aylp(face As Rhino.Geometry.MeshFace) As Integer
        Return face.B
    End Function
End Class
