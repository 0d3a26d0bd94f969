''' <summary>
''' Sets the form's Width in pixels to value; Windows Forms may clamp it to the form's size limits.
''' </summary>
Friend NotInheritable Class FormSizeSetter
    Friend Shared Sub SetValue(f As Form, value As Integer)
        f.Width = value
    End Sub
End Class
