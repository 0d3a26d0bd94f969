''' <summary>
''' Returns the Text of the given control as a String.
''' </summary>
Friend NotInheritable Class ContentAccessor
    Friend Shared Function GetContent(ByVal c As Control) As String
        Return c.Text
    End Function
End Class
