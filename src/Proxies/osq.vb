Friend NotInheritable Class osq
    Friend Shared Function aygz(o As Last) As Guid
        Return o.CAmID
    End Function
End Class
