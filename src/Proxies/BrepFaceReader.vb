''' <summary>
''' Goes straight from a brep to one of its faces, brep.Faces(index), with a zero-based index.
''' </summary>
Friend NotInheritable Class BrepFaceReader
    Friend Shared Function GetFace(brep As Rhino.Geometry.Brep, index As Integer) As Rhino.Geometry.BrepFace
        Return brep.Faces(index)
    End Function
End Class
