''' <summary>
''' Returns the Last's CHpID Guid straight from the property.
''' </summary>
Friend NotInheritable Class osl
    Friend Shared Function aygp(o As Last) As Guid
        Return o.CHpID
    End Function
End Class
