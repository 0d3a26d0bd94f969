''' <summary>
''' Returns a new surface reversed in a parameter direction, where 0 is U and 1 is V. Apply and the
''' two-argument Reverse behave identically.
''' </summary>
Friend NotInheritable Class SurfaceReverser
    Friend Shared Function Apply(surface As Rhino.Geometry.Surface, direction As Integer) As Rhino.Geometry.Surface
        Return surface.Reverse(direction)
    End Function
    Friend Shared Function Reverse(surface As Rhino.Geometry.Surface, direction As Integer) As Rhino.Geometry.Surface
        Return surface.Reverse(direction)
    End Function
    ''' <summary>
    ''' This overload always reverses direction 0, the U direction.
    ''' </summary>
    Friend Shared Function Reverse(ByVal surface As Rhino.Geometry.Surface) As Rhino.Geometry.Surface
        Return surface.Reverse(0)
    End Function
End Class
