Friend NotInheritable Class osl
    Friend Shared Function aygp(o As Last) As Guid
        Return o.CLbmID
    End Function
End Class
