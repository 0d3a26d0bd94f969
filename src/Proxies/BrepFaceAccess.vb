''' <summary>
''' Returns the brep's face list, Brep.Faces, through which individual faces are indexed.
''' </summary>
Friend NotInheritable Class BrepFaceAccess
    Friend Shared Function GetFaces(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepFaceList
        Return brep.Faces
    End Function
End Class
