''' <summary>
''' The Object overloads set Checked by late binding, and the RadioButton overload sets it directly.
''' The Integer overload maps 0 to False and any other number, such as 2, to True.
''' </summary>
Friend NotInheritable Class CheckedSetter
    Friend Shared Sub Apply(ByVal c As Object, ByVal value As Boolean)
        c.Checked = value
    End Sub
    Friend Shared Sub SetChecked(ByVal c As Object, ByVal value As Boolean)
        c.Checked = value
    End Sub
    Friend Shared Sub SetChecked(button As System.Windows.Forms.RadioButton, value As Boolean)
        button.Checked = value
    End Sub
    Friend Shared Sub SetChecked(ByVal c As Object, ByVal value As Integer)
        c.Checked = CBool(value)
    End Sub
End Class
