''' <summary>
''' Returns the Tcxy point from a Last, as stored.
''' </summary>
Friend NotInheritable Class ToePointReader
    Friend Shared Function GetToePoint(l As Last) As Rhino.Geometry.Point3d
        Return l.Tcxy
    End Function
End Class
