Friend NotInheritable Class bcu
    ''' <summary>
    ''' Returns the Foot object's ShortHeelGirth value; dkd is the matching setter.
    ''' </summary>
    Friend Shared Function xca(foot As Foot) As Double
        Return foot.ShortHeelGirth
    End Function
End Class
