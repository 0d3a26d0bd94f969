''' <summary>
''' Returns the Guid in the given Bottom's ProfileID property.
''' </summary>
Friend NotInheritable Class ott
    Friend Shared Function ayjf(o As Bottom) As Guid
        Return o.ProfileID
    End Function
End Class
