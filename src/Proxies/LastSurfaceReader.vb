''' <summary>
''' Returns the last's BLB Brep; LastShellReader returns BLS instead.
''' </summary>
Friend NotInheritable Class LastSurfaceReader
    Friend Shared Function GetSurface(o As Last) As Rhino.Geometry.Brep
        Return o.BLB
    End Function
End Class
