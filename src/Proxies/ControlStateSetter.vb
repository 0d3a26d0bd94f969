''' <summary>
''' Shows or hides a control by writing its Visible property; both subs act identically.
''' </summary>
Friend NotInheritable Class ControlStateSetter
    Friend Shared Sub SetState(c As Control, value As Boolean)
        c.Visible = value
    End Sub
    Friend Shared Sub Apply(ByVal c As Control, ByVal value As Boolean)
        c.Visible = value
    End Sub
End Class
