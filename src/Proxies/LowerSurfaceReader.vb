''' <summary>
''' Invoke returns the BLT Brep of the given Last.
''' </summary>
Friend NotInheritable Class LowerSurfaceReader
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Brep
        Return o.BLT
    End Function
End Class
