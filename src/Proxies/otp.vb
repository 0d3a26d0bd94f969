''' <summary>
''' Returns the Guid in the given Insert's HCSCrossSectionsID property.
''' </summary>
Friend NotInheritable Class otp
    Friend Shared Function ayix(o As Insert) As Guid
        Return o.HCSCrossSectionsID
    End Function
End Class
