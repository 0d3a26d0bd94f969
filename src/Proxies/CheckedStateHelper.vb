Friend NotInheritable Class CheckedStateHelper
    Friend Shared Function IsChecked(c As Object) As Boolean
        Return c.Checked
    End Function
End Class

