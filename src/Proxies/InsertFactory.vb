''' <summary>
''' Returns a new Insert from the parameterless constructor rather than cloning an existing one.
''' </summary>
Friend NotInheritable Class InsertFactory
    Friend Shared Function Create() As Insert
        Return New Insert()
    End Function
End Class
