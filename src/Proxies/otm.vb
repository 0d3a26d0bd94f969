''' <summary>
''' Returns the Guid in the given Insert's SandalFrontProfileID property.
''' </summary>
Friend NotInheritable Class otm
    Friend Shared Function ayir(o As Insert) As Guid
        Return o.SandalFrontProfileID
    End Function
End Class
