''' <summary>
''' Invoke returns the BAT Brep of the given Last, not the BLT Brep.
''' </summary>
Friend NotInheritable Class LowerSurfaceReaderAlt
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Brep
        Return o.BAT
    End Function
End Class
