Friend NotInheritable Class osf
    Friend Shared Function aygd(o As Last) As Guid
        Return o.CAlAID
    End Function
End Class
