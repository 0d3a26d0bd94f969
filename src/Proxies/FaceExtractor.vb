''' <summary>
''' Item, GetItem, GetFace, Extract, Invoke and ucf are six identical indexers. Each returns the
''' face at a zero-based index of a brep face list. The index must lie from 0 to Count minus 1: for
''' a list of 3 faces, index 2 is the last face. Nothing here checks the index before it is used.
''' </summary>
Friend NotInheritable Class FaceExtractor
    Friend Shared Function Item(faces As Rhino.Geometry.Collections.BrepFaceList, index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
    Friend Shared Function GetItem(faces As Rhino.Geometry.Collections.BrepFaceList, index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
    Friend Shared Function GetFace(faces As Rhino.Geometry.Collections.BrepFaceList, index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
    Friend Shared Function Extract(faces As Rhino.Geometry.Collections.BrepFaceList, index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
    Friend Shared Function Invoke(faces As Rhino.Geometry.Collections.BrepFaceList, index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
    Friend Shared Function ucf(faces As Rhino.Geometry.Collections.BrepFaceList, index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
End Class
