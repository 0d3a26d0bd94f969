Friend NotInheritable Class bdg
    ''' <summary>
    ''' Returns the Foot object's ForeFootTwistAngle value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function xcy(foot As Foot) As Double
        Return foot.ForeFootTwistAngle
    End Function
End Class
