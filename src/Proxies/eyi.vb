Friend NotInheritable Class eyi
    ''' <summary>
    ''' Writes the given Double into Foot.Width; bdn reads it back.
    ''' </summary>
    Friend Shared Sub aesy(foot As Foot, value As Double)
        foot.Width = value
    End Sub
End Class
