''' <summary>
''' Each of the three functions returns the insert's HLocalPlane; Plane is a structure, so callers
''' get a copy.
''' </summary>
Friend NotInheritable Class ContextProvider
    Friend Shared Function GetContext(o As Insert) As Rhino.Geometry.Plane
        Return o.HLocalPlane
    End Function
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.HLocalPlane
    End Function
    Friend Shared Function agks(o As Insert) As Rhino.Geometry.Plane
        Return o.HLocalPlane
    End Function
End Class
