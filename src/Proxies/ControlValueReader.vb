''' <summary>
''' Returns the Text property of a Windows Forms control as a string; all five shared functions are
''' interchangeable and do no parsing, so callers convert numeric input themselves.
''' </summary>
Friend NotInheritable Class ControlValueReader
    Friend Shared Function ReadText(ByVal c As Control) As String
        Return c.Text
    End Function
    Friend Shared Function GetText(ByVal c As Control) As String
        Return c.Text
    End Function
    Friend Shared Function ReadValue(ByVal c As Control) As String
        Return c.Text
    End Function
    Friend Shared Function Read(ByVal c As Control) As String
        Return c.Text
    End Function
    Friend Shared Function GetValue(ByVal c As Control) As String
        Return c.Text
    End Function
End Class
