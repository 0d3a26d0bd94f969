Friend NotInheritable Class bce
    ''' <summary>
    ''' Returns the Foot object's BallGirth value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function xau(foot As Foot) As Double
        Return foot.BallGirth
    End Function
End Class
