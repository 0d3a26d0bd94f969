''' <summary>
''' Returns the Guid held in the given Insert's SpineAnteriorID property.
''' </summary>
Friend NotInheritable Class oti
    Friend Shared Function ayij(o As Insert) As Guid
        Return o.SpineAnteriorID
    End Function
End Class
