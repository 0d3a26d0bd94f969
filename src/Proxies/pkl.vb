''' <summary>
''' Reads the given Bottom's SupportBottomBorderXYLateralVectorToMidPointX as a Double.
''' </summary>
Friend NotInheritable Class pkl
    Friend Shared Function azqn(b As Bottom) As Double
        Return b.SupportBottomBorderXYLateralVectorToMidPointX
    End Function
End Class
