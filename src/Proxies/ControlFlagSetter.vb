''' <summary>
''' Sets one flag of a control: ControlFlagSetter and ControlFlagSetter02 both write Visible.
''' </summary>
Friend NotInheritable Class ControlFlagSetter
    Friend Shared Sub SetFlag(c As Control, value As Boolean)
        c.Visible = value
    End Sub
End Class
''' <summary>
''' Writes Enabled, not Visible, unlike the other two classes.
''' </summary>
Friend NotInheritable Class ControlFlagSetter01
    Friend Shared Sub SetFlag(ByVal c As Control, ByVal value As Boolean)
        c.Enabled = value
    End Sub
End Class
Friend NotInheritable Class ControlFlagSetter02
    Friend Shared Sub SetFlag(ByVal c As Control, ByVal value As Boolean)
        c.Visible = value
    End Sub
End Class
