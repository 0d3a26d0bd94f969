Friend NotInheritable Class SecondarySurfaceReader
    Friend Shared Function GetSurface(o As Last) As Rhino.Geometry.Surface
        Return o.BLTUntrimmedInitialSurface
    End Function
End Class
