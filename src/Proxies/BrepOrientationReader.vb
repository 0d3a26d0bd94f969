''' <summary>
''' Returns Brep.SolidOrientation, which reports whether a brep is an outward or inward facing solid
''' or not a solid.
''' </summary>
Friend NotInheritable Class BrepOrientationReader
    Friend Shared Function GetOrientation(brep As Rhino.Geometry.Brep) As Rhino.Geometry.BrepSolidOrientation
        Return brep.SolidOrientation
    End Function
End Class
