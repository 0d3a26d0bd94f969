''' <summary>
''' SetEnabled writes c.Visible, so passing False hides the control.
''' </summary>
Friend NotInheritable Class ControlEnabler
    Friend Shared Sub SetEnabled(c As Control, value As Boolean)
        c.Visible = value
    End Sub
End Class
