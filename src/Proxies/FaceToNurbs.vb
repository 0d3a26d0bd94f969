''' <summary>
''' Converts a brep face to a NURBS surface through ToNurbsSurface.
''' </summary>
Friend NotInheritable Class FaceToNurbs
    Friend Shared Function Convert(face As Rhino.Geometry.BrepFace) As Rhino.Geometry.NurbsSurface
        Return face.ToNurbsSurface()
    End Function
End Class
