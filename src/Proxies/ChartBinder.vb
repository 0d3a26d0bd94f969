''' <summary>
''' Each of the five subs assigns value to c.Text. Because value is an Object, it is converted to
''' String at run time, so a Double 3.5 appears as its string form.
''' </summary>
Friend NotInheritable Class ChartBinder
    Friend Shared Sub Bind(c As Control, value As Object)
        c.Text = value
    End Sub
    Friend Shared Sub Invoke(c As Control, value As Object)
        c.Text = value
    End Sub
    Friend Shared Sub SetPartData(c As Control, value As Object)
        c.Text = value
    End Sub
    Friend Shared Sub SetText(c As Control, value As Object)
        c.Text = value
    End Sub
    Friend Shared Sub ufl(c As Control, value As Object)
        c.Text = value
    End Sub
End Class

