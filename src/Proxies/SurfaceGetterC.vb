''' <summary>
''' Returns the Last's BLIASubD without modifying the Last.
''' </summary>
Friend NotInheritable Class SurfaceGetterC
    Friend Shared Function GetSurface(o As Last) As Rhino.Geometry.SubD
        Return o.BLIASubD
    End Function
End Class
