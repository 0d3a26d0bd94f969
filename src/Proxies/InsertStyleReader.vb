''' <summary>
''' Returns an Insert's SandalGrooveStyle, as InsertTextReader also does.
''' </summary>
Friend NotInheritable Class InsertStyleReader
    Friend Shared Function GetStyle(o As Insert) As String
        Return o.SandalGrooveStyle
    End Function
End Class
