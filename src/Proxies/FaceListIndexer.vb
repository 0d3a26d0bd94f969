''' <summary>
''' GetItem indexes a brep face list; valid indices run from 0 to Count minus 1.
''' </summary>
Friend NotInheritable Class FaceListIndexer
    Friend Shared Function GetItem(ByVal faces As Rhino.Geometry.Collections.BrepFaceList, ByVal index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
End Class
