''' <summary>
''' All five members return the Brep's own face list under different names, ucd included.
''' GetSurfaces therefore yields BrepFace entries, not separate surfaces. Indexing that list reaches
''' the faces of the brep that was passed in.
''' </summary>
Friend NotInheritable Class BrepAccess
    Friend Shared Function Faces(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepFaceList
        Return brep.Faces
    End Function
    Friend Shared Function GetFaces(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepFaceList
        Return brep.Faces
    End Function
    Friend Shared Function Invoke(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepFaceList
        Return brep.Faces
    End Function
    Friend Shared Function ucd(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepFaceList
        Return brep.Faces
    End Function
    Friend Shared Function GetSurfaces(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepFaceList
        Return brep.Faces
    End Function
End Class
