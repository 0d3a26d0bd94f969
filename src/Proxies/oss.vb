Friend NotInheritable Class oss
    Friend Shared Function ayhd(o As Last) As Guid
        Return o.CAJoinedID
    End Function
End Class
