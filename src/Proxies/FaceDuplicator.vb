''' <summary>
''' Copies one face into a new single-face brep. When duplicateMeshes is True, the face's meshes are
''' copied as well.
''' </summary>
Friend NotInheritable Class FaceDuplicator
    Friend Shared Function Duplicate(face As Rhino.Geometry.BrepFace, duplicateMeshes As Boolean) As Rhino.Geometry.Brep
        Return face.DuplicateFace(duplicateMeshes)
    End Function
End Class
