Friend NotInheritable Class ehf
    ''' <summary>
    ''' Writes the given Double into the Foot object's ArchWidth property.
    ''' </summary>
    Friend Shared Sub adks(foot As Foot, value As Double)
        foot.ArchWidth = value
    End Sub
End Class
