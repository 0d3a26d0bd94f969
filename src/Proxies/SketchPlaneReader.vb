''' <summary>
''' Returns the PlaneBeingEdited value held by the given DocumentSettings as a Plane.
''' </summary>
Friend NotInheritable Class SketchPlaneReader
    Friend Shared Function GetPlane(s As DocumentSettings) As Rhino.Geometry.Plane
        Return s.PlaneBeingEdited
    End Function
End Class
