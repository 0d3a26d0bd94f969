''' <summary>
''' Five members with different names that all do the same thing: assign the Boolean to
''' DocumentSettings.CurrentlyEditing. None of them touches a view or a control; each call sets only
''' that flag.
''' </summary>
Friend NotInheritable Class ViewControls
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.CurrentlyEditing = value
    End Sub
    Friend Shared Sub SetFlag(s As DocumentSettings, value As Boolean)
        s.CurrentlyEditing = value
    End Sub
    Friend Shared Sub SetVisible(s As DocumentSettings, value As Boolean)
        s.CurrentlyEditing = value
    End Sub
    Friend Shared Sub Update(s As DocumentSettings, value As Boolean)
        s.CurrentlyEditing = value
    End Sub
    Friend Shared Sub wzu(s As DocumentSettings, value As Boolean)
        s.CurrentlyEditing = value
    End Sub
End Class
