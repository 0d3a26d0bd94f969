Friend NotInheritable Class ControlValueReader
    Friend Shared Function ReadText(ByVal c As Control) As String
        Return c.Text
    End Function
End Class
