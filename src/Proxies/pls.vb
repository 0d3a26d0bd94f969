''' <summary>
''' Returns the NurbsCurve that the Bottom's SupportBottomBorderXYPosterior property gives.
''' </summary>
Friend NotInheritable Class pls
    Friend Shared Function aztb(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.SupportBottomBorderXYPosterior
    End Function
End Class
