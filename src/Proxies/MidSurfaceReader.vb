''' <summary>
''' Returns the Last's BLBW Brep field without changing it.
''' </summary>
Friend NotInheritable Class MidSurfaceReader
    Friend Shared Function GetMidSurface(o As Last) As Rhino.Geometry.Brep
        Return o.BLBW
    End Function
End Class
