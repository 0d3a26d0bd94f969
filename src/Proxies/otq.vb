''' <summary>
''' Returns the Guid in the given Insert's A1CSCrossSectionsID property.
''' </summary>
Friend NotInheritable Class otq
    Friend Shared Function ayiz(o As Insert) As Guid
        Return o.A1CSCrossSectionsID
    End Function
End Class
