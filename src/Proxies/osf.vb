''' <summary>
''' Returns the Last's CAmAID Guid straight from the property.
''' </summary>
Friend NotInheritable Class osf
    Friend Shared Function aygd(o As Last) As Guid
        Return o.CAmAID
    End Function
End Class
