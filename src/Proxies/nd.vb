''' <summary>
''' Returns the Last's BLTrimmedByOrthoticSubDID Guid straight from the property.
''' </summary>
Friend NotInheritable Class nd
    Friend Shared Function txf(o As Last) As Guid
        Return o.BLTrimmedByOrthoticSubDID
    End Function
End Class
