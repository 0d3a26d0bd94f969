Friend NotInheritable Class CheckedSetter
    Friend Shared Sub SetChecked(button As System.Windows.Forms.RadioButton, value As Boolean)
        button.Checked = value
    End Sub
End Class
