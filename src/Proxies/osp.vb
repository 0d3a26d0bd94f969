''' <summary>
''' Returns the Last's CAJoinedID Guid as a copied value.
''' </summary>
Friend NotInheritable Class osp
    Friend Shared Function aygx(o As Last) As Guid
        Return o.CAJoinedID
    End Function
End Class
