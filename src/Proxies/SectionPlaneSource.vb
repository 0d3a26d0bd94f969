Friend NotInheritable Class SectionPlaneSource
    ''' <summary>
    ''' Returns the Insert's HContactLocalPlane as a Plane value copy.
    ''' </summary>
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.HContactLocalPlane
    End Function
End Class
