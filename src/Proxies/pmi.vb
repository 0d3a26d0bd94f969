''' <summary>
''' Returns the NurbsCurve that the Bottom's SupportBottomBorderXYLateralPosterior property gives.
''' </summary>
Friend NotInheritable Class pmi
    Friend Shared Function azuh(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.SupportBottomBorderXYLateralPosterior
    End Function
End Class
