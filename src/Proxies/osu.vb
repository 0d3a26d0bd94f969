''' <summary>
''' Returns the Last's CBGpID Guid directly from the instance.
''' </summary>
Friend NotInheritable Class osu
    Friend Shared Function ayhh(o As Last) As Guid
        Return o.CBGpID
    End Function
End Class
