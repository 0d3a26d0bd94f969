''' <summary>
''' Reads the BLTrimmedByOrthoticSubDID Guid, the property PrimaryAltIdWriter assigns.
''' </summary>
Friend NotInheritable Class PrimaryAltSubDIdReader
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.BLTrimmedByOrthoticSubDID
    End Function
End Class
