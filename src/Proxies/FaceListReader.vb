Friend NotInheritable Class FaceListReader
    Friend Shared Function GetFaces(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepFaceList
        Return brep.Faces
    End Function
    Friend Shared Function tjw(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepFaceList
        Return brep.Faces
    End Function
End Class
