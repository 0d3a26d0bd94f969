''' <summary>
''' Returns a surface reversed in the given direction: 0 reverses U, 1 reverses V.
''' </summary>
Friend NotInheritable Class SurfaceDirectionReverser
    Friend Shared Function Reverse(ByVal surface As Rhino.Geometry.Surface, ByVal direction As Integer) As Rhino.Geometry.Surface
        Return surface.Reverse(direction)
    End Function
End Class
