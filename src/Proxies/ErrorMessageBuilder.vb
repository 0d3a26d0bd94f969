''' <summary>
''' Inserts arg into the {0} placeholders of text through String.Format.
''' </summary>
Friend NotInheritable Class ErrorMessageBuilder
    Friend Shared Function Format(text As String, arg As Object) As String
        Return String.Format(text, arg)
    End Function
End Class
