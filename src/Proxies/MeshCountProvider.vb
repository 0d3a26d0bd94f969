Friend NotInheritable Class MeshCountProvider
    ''' <summary>
    ''' vno returns the face count, so valid face indices run from 0 to the count minus one.
    ''' </summary>
    Friend Shared Function vno(faces As Rhino.Geometry.Collections.MeshFaceList) As Integer
        Return faces.Count
    End Function
End Class
