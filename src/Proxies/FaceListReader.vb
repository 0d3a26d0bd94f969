''' <summary>
''' GetFaces gives a brep's face list, and GetFace indexes into such a list. A caller can chain the
''' two to reach one face of a brep.
''' </summary>
Friend NotInheritable Class FaceListReader
    Friend Shared Function GetFaces(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepFaceList
        Return brep.Faces
    End Function
    ' As the shoe body design (Bottom.DesignBodyForShoes.vb) calls it:
    Friend Shared Function GetFace(faces As Rhino.Geometry.Collections.BrepFaceList, index As Integer) As Rhino.Geometry.BrepFace
        Return faces(index)
    End Function
End Class
