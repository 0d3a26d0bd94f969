''' <summary>
''' Sets InsertZDistance; InsertZDistanceReader reads it back.
''' </summary>
Friend NotInheritable Class InsertZDistanceWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.InsertZDistance = value
    End Sub
End Class
