Friend NotInheritable Class ClipboardWriter
    Friend Shared Sub whw(l As Last, value As String)
        l.LastStyle = value
    End Sub
    Friend Shared Sub Write(l As Last, value As String)
        l.LastStyle = value
    End Sub
End Class
