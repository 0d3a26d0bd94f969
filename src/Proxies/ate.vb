Friend NotInheritable Class ate
    ''' <summary>
    ''' Returns the BLTrimmedByOrthoticID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function wiu(o As Last) As Guid
        Return o.BLTrimmedByOrthoticID
    End Function
End Class
