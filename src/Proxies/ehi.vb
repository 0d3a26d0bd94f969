Friend NotInheritable Class ehi
    ''' <summary>
    ''' Writes the given Double into the Foot object's BallLineRatio property.
    ''' </summary>
    Friend Shared Sub adky(foot As Foot, value As Double)
        foot.BallLineRatio = value
    End Sub
End Class
