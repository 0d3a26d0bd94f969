Friend NotInheritable Class djs
    ''' <summary>
    ''' Writes the given Double into the Foot object's RearFootInversion property.
    ''' </summary>
    Friend Shared Sub abpu(foot As Foot, value As Double)
        foot.RearFootInversion = value
    End Sub
End Class
