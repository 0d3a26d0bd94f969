Friend NotInheritable Class dkc
    ''' <summary>
    ''' Writes the given Double into the Foot object's Length property.
    ''' </summary>
    Friend Shared Sub abqo(foot As Foot, value As Double)
        foot.Length = value
    End Sub
End Class
