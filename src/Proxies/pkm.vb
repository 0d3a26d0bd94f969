''' <summary>
''' Reads the given Bottom's SupportBottomBorderXYLateralVectorToMidPointY as a Double.
''' </summary>
Friend NotInheritable Class pkm
    Friend Shared Function azqp(b As Bottom) As Double
        Return b.SupportBottomBorderXYLateralVectorToMidPointY
    End Function
End Class
