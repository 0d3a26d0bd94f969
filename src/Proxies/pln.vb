''' <summary>
''' Returns the NurbsCurve that the Bottom's PosteriorLateralBorder property gives.
''' </summary>
Friend NotInheritable Class pln
    Friend Shared Function azsr(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.PosteriorLateralBorder
    End Function
End Class
