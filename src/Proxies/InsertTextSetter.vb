''' <summary>
''' Assigns SandalGrooveStyle, just as InsertStyleSetter.Write does.
''' </summary>
Friend NotInheritable Class InsertTextSetter
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.SandalGrooveStyle = value
    End Sub
End Class
