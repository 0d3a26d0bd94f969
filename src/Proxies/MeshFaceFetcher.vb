''' <summary>
''' aylh returns the face at the index, and an out-of-range index makes the list throw.
''' </summary>
Friend NotInheritable Class MeshFaceFetcher
    Friend Shared Function aylh(faces As Rhino.Geometry.Collections.MeshFaceList, index As Integer) As Rhino.Geometry.MeshFace
        Return faces(index)
    End Function
End Class
