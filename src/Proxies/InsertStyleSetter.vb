''' <summary>
''' Writes SandalGrooveStyle, the same property InsertTextSetter writes.
''' </summary>
Friend NotInheritable Class InsertStyleSetter
    Friend Shared Sub Write(o As Insert, value As String)
        o.SandalGrooveStyle = value
    End Sub
End Class
