''' <summary>
''' Returns SandalGrooveStyle, just as InsertStyleReader.GetStyle does.
''' </summary>
Friend NotInheritable Class InsertTextReader
    Friend Shared Function GetValue(o As Insert) As String
        Return o.SandalGrooveStyle
    End Function
End Class
