''' <summary>
''' Returns the NurbsCurve that the Bottom's SupportBottomBorderXYMedialAnterior property gives.
''' </summary>
Friend NotInheritable Class pmc
    Friend Shared Function aztv(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.SupportBottomBorderXYMedialAnterior
    End Function
End Class
