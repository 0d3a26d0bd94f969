''' <summary>
''' Pulls each point onto the face within the tolerance and returns the pulled points as an array.
''' </summary>
Friend NotInheritable Class FacePointPuller
    Friend Shared Function Pull(face As Rhino.Geometry.BrepFace, points As IEnumerable(Of Rhino.Geometry.Point3d), tolerance As Double) As Rhino.Geometry.Point3d()
        Return face.PullPointsToFace(points, tolerance)
    End Function
End Class
