''' <summary>
''' Returns the insert's HProfileCSID Guid exactly as stored.
''' </summary>
Friend NotInheritable Class InsertObjectIdB
    Friend Shared Function Read(ByVal s As Insert) As Guid
        Return s.HProfileCSID
    End Function
End Class
