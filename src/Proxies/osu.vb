Friend NotInheritable Class osu
    Friend Shared Function ayhh(o As Last) As Guid
        Return o.CBGID
    End Function
End Class
