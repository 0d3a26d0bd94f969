Friend NotInheritable Class CheckedStateHelper
    Friend Shared Function IsChecked(c As Object) As Boolean
        Return c.Checked
    End Function
    ' OptionsForm.OptionCheckBoxHandlers reads the text field F through it before it sets F's Enabled (EnabledSetter).
    Friend Shared Function IsChecked(c As TextBox) As Boolean
        Return c.Enabled
    End Function
End Class

