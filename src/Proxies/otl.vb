''' <summary>
''' Returns the Guid in the given Insert's SandalBackProfileID property.
''' </summary>
Friend NotInheritable Class otl
    Friend Shared Function ayip(o As Insert) As Guid
        Return o.SandalBackProfileID
    End Function
End Class
