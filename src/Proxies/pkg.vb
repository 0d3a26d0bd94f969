''' <summary>
''' Reads the given Bottom's ScalpEndPointFromBallX as a Double.
''' </summary>
Friend NotInheritable Class pkg
    Friend Shared Function azqd(b As Bottom) As Double
        Return b.ScalpEndPointFromBallX
    End Function
End Class
