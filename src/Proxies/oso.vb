Friend NotInheritable Class oso
    Friend Shared Function aygv(o As Last) As Guid
        Return o.CHID
    End Function
End Class
