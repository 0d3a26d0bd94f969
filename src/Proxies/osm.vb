''' <summary>
''' Returns the Last's CHbID Guid straight from the property.
''' </summary>
Friend NotInheritable Class osm
    Friend Shared Function aygr(o As Last) As Guid
        Return o.CHbID
    End Function
End Class
