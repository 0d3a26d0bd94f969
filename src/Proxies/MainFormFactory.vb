''' <summary>
''' Creates a new MainForm instance on every call.
''' </summary>
Friend NotInheritable Class MainFormFactory
    Friend Shared Function Create() As MainForm
        Return New MainForm()
    End Function
End Class
