''' <summary>
''' Reports whether RhinoCommon considers the surface geometry valid.
''' </summary>
Friend NotInheritable Class SurfaceValidator
    Friend Shared Function IsValid(surface As Rhino.Geometry.Surface) As Boolean
        Return surface.IsValid
    End Function
End Class
