Friend NotInheritable Class FaceSplitter
    Friend Shared Function Split(face As Rhino.Geometry.BrepFace, pathCurve As Rhino.Geometry.Curve, cap As Boolean) As Rhino.Geometry.Brep
        Return face.CreateExtrusion(pathCurve, cap)
    End Function
    ' The split of a face at one of its parameters (the bottom's body design, Bottom.DesignBodyForBottoms.vb), beside
    ' the extrusion of a face above.
    Friend Shared Function Split(face As Rhino.Geometry.BrepFace, direction As Integer, parameter As Double, tolerance As Double) As Rhino.Geometry.Brep
        Return face.Split(New Rhino.Geometry.Curve() {face.IsoCurve(direction, parameter)}, tolerance)
    End Function
End Class
