''' <summary>
''' Returns the NurbsCurve that the Bottom's SupportBottomBorderXYMedialPosterior property gives.
''' </summary>
Friend NotInheritable Class pmh
    Friend Shared Function azuf(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.SupportBottomBorderXYMedialPosterior
    End Function
End Class
