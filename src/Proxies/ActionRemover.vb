''' <summary>
''' Remove returns the text with every occurrence of key replaced by nothing, using Strings.Replace.
''' </summary>
Friend NotInheritable Class ActionRemover
    Friend Shared Function Remove(text As String, key As String) As String
        Return Microsoft.VisualBasic.Strings.Replace(text, key, "")
    End Function
End Class
