''' <summary>
''' Returns the Last's CBGlID Guid directly from the instance.
''' </summary>
Friend NotInheritable Class ost
    Friend Shared Function ayhf(o As Last) As Guid
        Return o.CBGlID
    End Function
End Class
