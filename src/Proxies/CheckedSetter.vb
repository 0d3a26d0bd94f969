Friend NotInheritable Class CheckedSetter
    Friend Shared Sub SetChecked(c As RadioButton, value As Boolean)
        c.Checked = value
    End Sub
End Class
