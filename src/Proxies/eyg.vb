Friend NotInheritable Class eyg
    ''' <summary>
    ''' Writes the given Double into the Foot object's HeelAxisAngle property.
    ''' </summary>
    Friend Shared Sub aesu(foot As Foot, value As Double)
        foot.HeelAxisAngle = value
    End Sub
End Class
