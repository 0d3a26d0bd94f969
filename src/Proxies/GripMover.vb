''' <summary>
''' Moves a grip object to a new location through the grip's own Move method.
''' </summary>
Friend NotInheritable Class GripMover
    Friend Shared Sub Move(grip As Rhino.DocObjects.GripObject, newLocation As Rhino.Geometry.Point3d)
        grip.Move(newLocation)
    End Sub
End Class
