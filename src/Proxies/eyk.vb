Friend NotInheritable Class eyk
    ''' <summary>
    ''' Writes the given Double into the Foot object's HeelWidth property.
    ''' </summary>
    Friend Shared Sub aetc(foot As Foot, value As Double)
        foot.HeelWidth = value
    End Sub
End Class
