''' <summary>
''' Returns the Guid held in the given Insert's SpineID property.
''' </summary>
Friend NotInheritable Class oth
    Friend Shared Function ayih(o As Insert) As Guid
        Return o.SpineID
    End Function
End Class
