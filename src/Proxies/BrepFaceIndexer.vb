''' <summary>
''' Returns the face at a zero-based index, letting the list's own indexer handle range checks.
''' </summary>
Friend NotInheritable Class BrepFaceIndexer
    Friend Shared Function GetItem(faces As Rhino.Geometry.Collections.BrepFaceList, index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
End Class
