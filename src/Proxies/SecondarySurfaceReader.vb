Friend NotInheritable Class SecondarySurfaceReader
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.LateralMidwayCurve
    End Function
End Class
