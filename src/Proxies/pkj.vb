''' <summary>
''' Reads the given Bottom's SupportBottomBorderXYMedialVectorToMidPointX as a Double.
''' </summary>
Friend NotInheritable Class pkj
    Friend Shared Function azqj(b As Bottom) As Double
        Return b.SupportBottomBorderXYMedialVectorToMidPointX
    End Function
End Class
