Friend NotInheritable Class eyh
    Friend Shared Sub aesw(foot As Foot, value As Double)
        foot.HeelHeight = value
    End Sub
End Class
