Friend NotInheritable Class LayerFinder
    Friend Shared Function GetObjectId(o As Insert) As Guid
        Return o.InsertBodyID
    End Function
End Class
