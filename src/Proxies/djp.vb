Friend NotInheritable Class djp
    ''' <summary>
    ''' Writes the given Double into Foot.ArchLength; bcm reads it back.
    ''' </summary>
    Friend Shared Sub abpo(foot As Foot, value As Double)
        foot.ArchLength = value
    End Sub
End Class
