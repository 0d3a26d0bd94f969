Friend NotInheritable Class bcw
    Friend Shared Function xce(foot As Foot) As Double
        Return foot.HeelWidth
    End Function
End Class
