Friend NotInheritable Class osm
    Friend Shared Function aygr(o As Last) As Guid
        Return o.CHlID
    End Function
End Class
