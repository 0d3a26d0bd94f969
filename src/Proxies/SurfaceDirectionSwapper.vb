''' <summary>
''' Returns a transposed surface whose U and V directions are swapped.
''' </summary>
Friend NotInheritable Class SurfaceDirectionSwapper
    Friend Shared Function Swap(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Surface
        Return surface.Transpose()
    End Function
End Class
