''' <summary>
''' Returns the Insert's A1LocalPlane; Plane is a structure, so callers get their own copy.
''' </summary>
Friend NotInheritable Class AlternatePlaneSource
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.A1LocalPlane
    End Function
End Class
