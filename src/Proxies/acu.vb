Friend NotInheritable Class acu
    Friend Shared Function vcg(o As Last) As Guid
        Return o.CHmID
    End Function
End Class
