''' <summary>
''' Returns FootID rather than Foot2DID; FootGuidReader is the one reading Foot2DID.
''' </summary>
Friend NotInheritable Class FootMeshIdReader
    Friend Shared Function GetId(foot As Foot) As Guid
        Return foot.FootID
    End Function
End Class
