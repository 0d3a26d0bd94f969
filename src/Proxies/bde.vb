Friend NotInheritable Class bde
    ''' <summary>
    ''' Returns the Foot object's RearFootTwistAngle value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function xcu(foot As Foot) As Double
        Return foot.RearFootTwistAngle
    End Function
End Class
