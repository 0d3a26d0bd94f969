''' <summary>
''' Writes value into the LastStyle string of the given Last.
''' </summary>
Friend NotInheritable Class ClipboardWriter
    Friend Shared Sub Write(l As Last, value As String)
        l.LastStyle = value
    End Sub
End Class
