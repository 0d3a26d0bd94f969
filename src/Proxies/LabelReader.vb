''' <summary>
''' Trims leading and trailing white space; a Nothing input throws rather than returning empty.
''' </summary>
Friend NotInheritable Class LabelReader
    Friend Shared Function Read(s As String) As String
        Return s.Trim()
    End Function
End Class
