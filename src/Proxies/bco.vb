Friend NotInheritable Class bco
    ''' <summary>
    ''' Returns the Foot object's ToeSpring value; djq is the matching setter.
    ''' </summary>
    Friend Shared Function xbo(foot As Foot) As Double
        Return foot.ToeSpring
    End Function
End Class
