''' <summary>
''' Returns the Bottom's LateralMidwayCurve, the same member that GeometryCache41 reads.
''' </summary>
Friend NotInheritable Class FourthRibReader
    Friend Shared Function GetFourthRib(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.LateralMidwayCurve
    End Function
End Class
