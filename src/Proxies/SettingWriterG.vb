''' <summary>
''' Stores a Double into the document's Amount setting.
''' </summary>
Friend NotInheritable Class SettingWriterG
    Friend Shared Sub SetValue(s As DocumentSettings, value As Double)
        s.Amount = value
    End Sub
End Class
