Friend NotInheritable Class ControlFlagSetter
    Friend Shared Sub SetFlag(c As Control, value As Boolean)
        c.Visible = value
    End Sub
End Class
