Friend NotInheritable Class osp
    Friend Shared Function aygx(o As Last) As Guid
        Return o.CHbID
    End Function
End Class
