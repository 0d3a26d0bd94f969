''' <summary>
''' Sets a control's Text; WinForms expects this on the thread that created the control.
''' </summary>
Friend NotInheritable Class TextSetter
    Friend Shared Sub SetText(ByVal c As Control, ByVal text As String)
        c.Text = text
    End Sub
End Class
