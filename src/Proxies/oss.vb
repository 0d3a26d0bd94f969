''' <summary>
''' Returns the Last's CBGmID Guid straight from the property.
''' </summary>
Friend NotInheritable Class oss
    Friend Shared Function ayhd(o As Last) As Guid
        Return o.CBGmID
    End Function
End Class
