''' <summary>
''' Returns the Foot's FootID Guid straight from the property as a copy.
''' </summary>
Friend NotInheritable Class nv
    Friend Shared Function typ(o As Foot) As Guid
        Return o.FootID
    End Function
End Class
