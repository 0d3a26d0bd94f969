''' <summary>
''' Returns the BottomSideWall Brep of a Bottom, read directly, no copying.
''' </summary>
Friend NotInheritable Class SoleSurfaceGetter
    Friend Shared Function GetSoleSurface(o As Bottom) As Rhino.Geometry.Brep
        Return o.BottomSideWall
    End Function
End Class
