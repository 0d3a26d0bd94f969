''' <summary>
''' ayll is True for a quad mesh face and False for a triangle.
''' </summary>
Friend NotInheritable Class FaceValidityChecker
    Friend Shared Function ayll(face As Rhino.Geometry.MeshFace) As Boolean
        Return face.IsQuad
    End Function
End Class
