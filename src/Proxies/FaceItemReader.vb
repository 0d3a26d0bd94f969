''' <summary>
''' GetFace returns the face at a zero-based index of the list.
''' </summary>
Friend NotInheritable Class FaceItemReader
    Friend Shared Function GetFace(faces As Rhino.Geometry.Collections.BrepFaceList, index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
End Class
