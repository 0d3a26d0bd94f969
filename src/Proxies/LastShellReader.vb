''' <summary>
''' Returns the last's BLS Brep; LastSurfaceReader returns BLB instead.
''' </summary>
Friend NotInheritable Class LastShellReader
    Friend Shared Function GetShell(l As Last) As Rhino.Geometry.Brep
        Return l.BLS
    End Function
End Class
