''' <summary>
''' Returns the Last's BLSubD, which is stored as a SubD.
''' </summary>
Friend NotInheritable Class SurfaceGetterA
    Friend Shared Function GetSurface(o As Last) As Rhino.Geometry.SubD
        Return o.BLSubD
    End Function
End Class
