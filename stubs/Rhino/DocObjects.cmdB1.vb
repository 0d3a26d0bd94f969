' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.DocObjects: a grip's owner and location.
Imports Rhino.Geometry

Namespace Rhino.DocObjects

    Public Partial Class GripObject
        Public Property OwnerId As Guid
        Public Property CurrentLocation As Point3d

        Public Sub Move(newLocation As Point3d)
            CurrentLocation = newLocation
        End Sub
    End Class

End Namespace
