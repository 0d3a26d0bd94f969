Friend NotInheritable Class dkd
    ''' <summary>
    ''' Writes the given Double into Foot.ShortHeelGirth; bcu reads it back.
    ''' </summary>
    Friend Shared Sub abqq(foot As Foot, value As Double)
        foot.ShortHeelGirth = value
    End Sub
End Class
