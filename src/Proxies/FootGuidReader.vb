''' <summary>
''' GetId and GetGuid both return Foot2DID, which FootJigIdWriter.Apply sets.
''' </summary>
Friend NotInheritable Class FootGuidReader
    Friend Shared Function GetId(foot As Foot) As Guid
        Return foot.Foot2DID
    End Function
    Friend Shared Function GetGuid(foot As Foot) As Guid
        Return foot.Foot2DID
    End Function
End Class
