''' <summary>
''' Returns a transposed surface with the U and V directions swapped. Apply and Transpose behave
''' identically.
''' </summary>
Friend NotInheritable Class SurfaceTransposer
    Friend Shared Function Apply(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Surface
        Return surface.Transpose()
    End Function
    Friend Shared Function Transpose(surface As Rhino.Geometry.Surface) As Rhino.Geometry.Surface
        Return surface.Transpose()
    End Function
End Class
