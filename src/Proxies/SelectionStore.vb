''' <summary>
''' Identical to SelectionSetter: assigns the names to ObjectsBeingEdited.
''' </summary>
Friend NotInheritable Class SelectionStore
    Friend Shared Sub SetSelection(s As DocumentSettings, names As List(Of String))
        s.ObjectsBeingEdited = names
    End Sub
End Class
