Friend NotInheritable Class DocumentAccessor
    Friend Shared Sub SetValue(f As Form, value As Integer)
        f.Height = value
    End Sub
End Class
