''' <summary>
''' Returns the NurbsCurve that the Bottom's SupportBottomBorderXYLateralAnterior property gives.
''' </summary>
Friend NotInheritable Class pmf
    Friend Shared Function azub(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.SupportBottomBorderXYLateralAnterior
    End Function
End Class
