''' <summary>
''' ObjectIdReader2 returns OwnerId, the Guid of the object a grip belongs to. ObjectIdReader.GetId
''' returns the attributes' integer LayerIndex, while GetIds returns the Foot's Foot2DID.
''' </summary>
Friend NotInheritable Class ObjectIdReader2
    Friend Shared Function GetId(grip As Rhino.DocObjects.GripObject) As Guid
        Return grip.OwnerId
    End Function
End Class
Friend NotInheritable Class ObjectIdReader
    Friend Shared Function GetId(attributes As Rhino.DocObjects.ObjectAttributes) As Integer
        Return attributes.LayerIndex
    End Function
    Friend Shared Function GetIds(foot As Foot) As Guid
        Return foot.Foot2DID
    End Function
End Class
