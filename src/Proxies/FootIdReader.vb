''' <summary>
''' Returns FootID, the same Guid FootMeshIdReader and FootReferenceReader return.
''' </summary>
Friend NotInheritable Class FootIdReader
    Friend Shared Function GetId(o As Foot) As Guid
        Return o.FootID
    End Function
End Class
