Friend NotInheritable Class FaceSplitter
    Friend Shared Function Split(face As Rhino.Geometry.BrepFace, pathCurve As Rhino.Geometry.Curve, cap As Boolean) As Rhino.Geometry.Brep
        Return face.CreateExtrusion(pathCurve, cap)
    End Function
    Friend Shared Function tke(face As Rhino.Geometry.BrepFace, pathCurve As Rhino.Geometry.Curve, cap As Boolean) As Rhino.Geometry.Brep
        Return face.CreateExtrusion(pathCurve, cap)
    End Function
End Class
