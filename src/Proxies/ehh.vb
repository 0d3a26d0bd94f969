Friend NotInheritable Class ehh
    ''' <summary>
    ''' Writes the given Double into the Foot object's BallWidthPerp property.
    ''' </summary>
    Friend Shared Sub adkw(foot As Foot, value As Double)
        foot.BallWidthPerp = value
    End Sub
End Class
