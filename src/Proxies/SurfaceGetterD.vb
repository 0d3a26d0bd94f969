''' <summary>
''' Returns the Last's BLIATrimmedByOrthoticSubD without modifying the Last.
''' </summary>
Friend NotInheritable Class SurfaceGetterD
    Friend Shared Function GetSurface(o As Last) As Rhino.Geometry.SubD
        Return o.BLIATrimmedByOrthoticSubD
    End Function
End Class
