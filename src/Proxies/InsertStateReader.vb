''' <summary>
''' Returns the CurrentlyEditing flag of a DocumentSettings object; unlike its neighbours, it reads
''' no Insert property.
''' </summary>
Friend NotInheritable Class InsertStateReader
    Friend Shared Function IsLocked(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
End Class
