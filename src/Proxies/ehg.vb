Friend NotInheritable Class ehg
    ''' <summary>
    ''' Writes the given Double into Foot.LongHeelGirth; bcs reads it back.
    ''' </summary>
    Friend Shared Sub adku(foot As Foot, value As Double)
        foot.LongHeelGirth = value
    End Sub
End Class
