Friend NotInheritable Class dkb
    ''' <summary>
    ''' Writes the given Double into Foot.InstepGirth; bda reads it back.
    ''' </summary>
    Friend Shared Sub abqm(foot As Foot, value As Double)
        foot.InstepGirth = value
    End Sub
End Class
