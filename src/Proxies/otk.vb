''' <summary>
''' Returns the Guid in the given Insert's SandalTopProfileID property.
''' </summary>
Friend NotInheritable Class otk
    Friend Shared Function ayin(o As Insert) As Guid
        Return o.SandalTopProfileID
    End Function
End Class
