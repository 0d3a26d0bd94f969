''' <summary>
''' Turns a UTF-16 code into its Char; codes outside 0 to 65535 throw OverflowException.
''' </summary>
Friend NotInheritable Class otx
    Friend Shared Function ayjn(code As Integer) As Char
        Return Convert.ToChar(code)
    End Function
End Class
