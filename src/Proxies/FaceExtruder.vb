Friend NotInheritable Class FaceExtruder
    Friend Shared Function Extrude(ByVal face As Rhino.Geometry.BrepFace, ByVal path As Rhino.Geometry.Curve, ByVal cap As Boolean) As Rhino.Geometry.Brep
        Return face.CreateExtrusion(path, cap)
    End Function
End Class
