''' <summary>
''' Returns the Guid in the given Insert's SandalBottomProfileID property.
''' </summary>
Friend NotInheritable Class otj
    Friend Shared Function ayil(o As Insert) As Guid
        Return o.SandalBottomProfileID
    End Function
End Class
