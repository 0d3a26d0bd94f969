''' <summary>
''' Returns the Point3d in the given Bottom's MedialTransition property.
''' </summary>
Friend NotInheritable Class plx
    Friend Shared Function aztl(b As Bottom) As Rhino.Geometry.Point3d
        Return b.MedialTransition
    End Function
End Class
