Friend NotInheritable Class ehe
    ''' <summary>
    ''' Writes the given Double into Foot.AnkleGirth; bcq reads it back.
    ''' </summary>
    Friend Shared Sub adkq(foot As Foot, value As Double)
        foot.AnkleGirth = value
    End Sub
End Class
