''' <summary>
''' Returns the Guid in the given Insert's HContactCrossSectionsID property.
''' </summary>
Friend NotInheritable Class oto
    Friend Shared Function ayiv(o As Insert) As Guid
        Return o.HContactCrossSectionsID
    End Function
End Class
