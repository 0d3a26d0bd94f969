Friend NotInheritable Class eyj
    ''' <summary>
    ''' Writes the given Double into the Foot object's BallLineAngle property.
    ''' </summary>
    Friend Shared Sub aeta(foot As Foot, value As Double)
        foot.BallLineAngle = value
    End Sub
End Class
