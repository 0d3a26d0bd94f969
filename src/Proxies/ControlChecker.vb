''' <summary>
''' Its three functions read c.Checked by late binding, so c can be any object with a Checked
''' member; otherwise the call fails at run time.
''' </summary>
Friend NotInheritable Class ControlChecker
    Friend Shared Function IsChecked(c As Object) As Boolean
        Return c.Checked
    End Function
    Friend Shared Function IsSelected(c As Object) As Boolean
        Return c.Checked
    End Function
    Friend Shared Function abou(c As Object) As Boolean
        Return c.Checked
    End Function
End Class

