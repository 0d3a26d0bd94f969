Friend NotInheritable Class ObjectIdReader2
    Friend Shared Function GetId(grip As Rhino.DocObjects.GripObject) As Guid
        Return grip.OwnerId
    End Function
End Class
