Friend NotInheritable Class eev
    ''' <summary>
    ''' Returns the Foot object's IsLeft flag as a Boolean.
    ''' </summary>
    Friend Shared Function adfy(foot As Foot) As Boolean
        Return foot.IsLeft
    End Function
End Class
