''' <summary>
''' tjy returns the face at a zero-based index of a face list.
''' </summary>
Friend NotInheritable Class FaceIndexer
    Friend Shared Function tjy(faces As Rhino.Geometry.Collections.BrepFaceList, index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
End Class
