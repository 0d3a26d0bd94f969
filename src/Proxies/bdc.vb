Friend NotInheritable Class bdc
    ''' <summary>
    ''' Returns the Foot object's ForeFootInversion value; djr is the matching setter.
    ''' </summary>
    Friend Shared Function xcq(foot As Foot) As Double
        Return foot.ForeFootInversion
    End Function
End Class
