Friend NotInheritable Class EnabledSetter
    Friend Shared Sub Apply(c As Object, value As Boolean)
        c.Checked = value
    End Sub
    Friend Shared Sub SetChecked(c As Object, value As Boolean)
        c.Checked = value
    End Sub
    Friend Shared Sub SetEnabled(c As Object, value As Boolean)
        c.Checked = value
    End Sub
    ' OptionsForm.OptionCheckBoxHandlers also calls it on the text fields F, H and I: there it is the field's Enabled.
    Friend Shared Sub SetEnabled(c As TextBox, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub twj(c As Object, value As Boolean)
        c.Checked = value
    End Sub
End Class

