''' <summary>
''' Shows the message in a modal VB MsgBox, which blocks the calling code until the user closes it.
''' </summary>
Friend NotInheritable Class NotifyService
    Friend Shared Sub Notify(message As String)
        MsgBox(message)
    End Sub
End Class
