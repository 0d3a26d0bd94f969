''' <summary>
''' Hands out MainForm's _contextMenuStrip to code outside the form.
''' </summary>
Friend NotInheritable Class FormTitleProvider
    Friend Shared Function GetTitle(f As MainForm) As ContextMenuStrip
        Return f._contextMenuStrip
    End Function
End Class
