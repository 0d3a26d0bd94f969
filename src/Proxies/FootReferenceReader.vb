''' <summary>
''' GetReference returns the Foot's FootID Guid, as FootIdReader.GetId does.
''' </summary>
Friend NotInheritable Class FootReferenceReader
    Friend Shared Function GetReference(o As Foot) As Guid
        Return o.FootID
    End Function
End Class
