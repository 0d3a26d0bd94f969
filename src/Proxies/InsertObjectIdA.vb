''' <summary>
''' Returns the insert's TopEdgeID Guid exactly as stored.
''' </summary>
Friend NotInheritable Class InsertObjectIdA
    Friend Shared Function Read(ByVal s As Insert) As Guid
        Return s.TopEdgeID
    End Function
End Class
