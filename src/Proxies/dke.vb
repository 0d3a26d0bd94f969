Friend NotInheritable Class dke
    ''' <summary>
    ''' Assigns the given Double to the Foot object's ArchType property.
    ''' </summary>
    Friend Shared Sub abqs(foot As Foot, value As Double)
        foot.ArchType = value
    End Sub
End Class
