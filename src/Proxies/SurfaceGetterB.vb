''' <summary>
''' Returns the Last's BLTrimmedByOrthoticSubD without modifying the Last.
''' </summary>
Friend NotInheritable Class SurfaceGetterB
    Friend Shared Function GetSurface(o As Last) As Rhino.Geometry.SubD
        Return o.BLTrimmedByOrthoticSubD
    End Function
End Class
