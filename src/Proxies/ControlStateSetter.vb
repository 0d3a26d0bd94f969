Friend NotInheritable Class ControlStateSetter
    Friend Shared Sub SetState(c As Control, value As Boolean)
        c.Visible = value
    End Sub
End Class
