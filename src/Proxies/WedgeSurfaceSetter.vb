''' <summary>
''' Stores the given Brep in the WedgeSurface property of a Last object, replacing its previous
''' value.
''' </summary>
Friend NotInheritable Class WedgeSurfaceSetter
    Friend Shared Sub SetWedgeSurface(o As Last, value As Rhino.Geometry.Brep)
        o.WedgeSurface = value
    End Sub
End Class
