''' <summary>
''' Writes a string to a Label's Text; c must not be Nothing.
''' </summary>
Friend NotInheritable Class LabelTextSetter
    Friend Shared Sub SetText(c As Label, value As String)
        c.Text = value
    End Sub
End Class
