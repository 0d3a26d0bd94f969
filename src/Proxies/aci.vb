Friend NotInheritable Class aci
    Friend Shared Function vbi(o As Last) As Guid
        Return o.CBGmID
    End Function
End Class
