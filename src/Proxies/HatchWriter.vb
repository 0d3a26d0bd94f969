''' <summary>
''' Write and SetEnabled both store the flag into PreviousIsLayerInsertVisible, so either call does
''' the same thing.
''' </summary>
Friend NotInheritable Class HatchWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerInsertVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerInsertVisible = value
    End Sub
End Class
