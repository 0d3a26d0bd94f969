Friend NotInheritable Class osr
    Friend Shared Function ayhb(o As Last) As Guid
        Return o.CAlID
    End Function
End Class
