''' <summary>
''' Returns a grip's current location as a Point3d.
''' </summary>
Friend NotInheritable Class GripPointReader
    Friend Shared Function GetPoint(grip As Rhino.DocObjects.GripObject) As Rhino.Geometry.Point3d
        Return grip.CurrentLocation
    End Function
End Class
