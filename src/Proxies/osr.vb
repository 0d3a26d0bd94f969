''' <summary>
''' Returns the Last's CBGID Guid straight from the property.
''' </summary>
Friend NotInheritable Class osr
    Friend Shared Function ayhb(o As Last) As Guid
        Return o.CBGID
    End Function
End Class
