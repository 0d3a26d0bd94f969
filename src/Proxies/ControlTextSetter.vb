''' <summary>
''' Overwrites the Text property of any Windows Forms control with value.
''' </summary>
Friend NotInheritable Class ControlTextSetter
    Friend Shared Sub SetText(c As Control, value As String)
        c.Text = value
    End Sub
End Class
