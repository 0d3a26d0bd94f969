''' <summary>
''' Puts a name list into DocumentSettings.ObjectsBeingEdited, the same as SelectionStore.
''' </summary>
Friend NotInheritable Class SelectionSetter
    Friend Shared Sub SetSelection(s As DocumentSettings, value As List(Of String))
        s.ObjectsBeingEdited = value
    End Sub
End Class
