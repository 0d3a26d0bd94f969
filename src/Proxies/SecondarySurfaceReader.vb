''' <summary>
''' GetSurface returns a Last's BLTUntrimmedInitialSurface, while Read returns a Bottom's
''' LateralMidwayCurve.
''' </summary>
Friend NotInheritable Class SecondarySurfaceReader
    Friend Shared Function GetSurface(o As Last) As Rhino.Geometry.Surface
        Return o.BLTUntrimmedInitialSurface
    End Function
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.LateralMidwayCurve
    End Function
End Class
