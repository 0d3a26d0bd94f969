''' <summary>
''' ToBoolean and Test both return the Boolean result of TermsDialog.ShowAndAccept for the given
''' terms text, rather than parsing that text.
''' </summary>
Friend NotInheritable Class BooleanConverter
    Friend Shared Function ToBoolean(ByVal termsText As String) As Boolean
        Return TermsDialog.ShowAndAccept(termsText)
    End Function
    Friend Shared Function Test(ByVal termsText As String) As Boolean
        Return TermsDialog.ShowAndAccept(termsText)
    End Function
End Class
