''' <summary>
''' Returns the Brep held in a Last's BLTW field, read directly.
''' </summary>
Friend NotInheritable Class SoleSurfaceReader
    Friend Shared Function GetSoleSurface(o As Last) As Rhino.Geometry.Brep
        Return o.BLTW
    End Function
End Class
