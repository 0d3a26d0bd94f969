Friend NotInheritable Class djr
    ''' <summary>
    ''' Writes the given Double into Foot.ForeFootInversion; bdc reads it back.
    ''' </summary>
    Friend Shared Sub abps(foot As Foot, value As Double)
        foot.ForeFootInversion = value
    End Sub
End Class
