''' <summary>
''' Reads the given Bottom's SupportBottomBorderXYMedialVectorToMidPointY as a Double.
''' </summary>
Friend NotInheritable Class pkk
    Friend Shared Function azql(b As Bottom) As Double
        Return b.SupportBottomBorderXYMedialVectorToMidPointY
    End Function
End Class
