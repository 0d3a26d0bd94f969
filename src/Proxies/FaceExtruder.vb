''' <summary>
''' Extrudes a face along a path curve; when cap is True, the ends are closed.
''' </summary>
Friend NotInheritable Class FaceExtruder
    Friend Shared Function Extrude(face As Rhino.Geometry.BrepFace, path As Rhino.Geometry.Curve, cap As Boolean) As Rhino.Geometry.Brep
        Return face.CreateExtrusion(path, cap)
    End Function
End Class
