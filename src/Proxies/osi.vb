Friend NotInheritable Class osi
    Friend Shared Function aygj(o As Last) As Guid
        Return o.CHmExtensionID
    End Function
End Class
