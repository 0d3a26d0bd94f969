Friend NotInheritable Class djq
    ''' <summary>
    ''' Writes the given Double into Foot.ToeSpring; bco reads it back.
    ''' </summary>
    Friend Shared Sub abpq(foot As Foot, value As Double)
        foot.ToeSpring = value
    End Sub
End Class
