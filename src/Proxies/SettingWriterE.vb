''' <summary>
''' Stores a Double into the document's RadiusSculpt setting.
''' </summary>
Friend NotInheritable Class SettingWriterE
    Friend Shared Sub SetValue(s As DocumentSettings, value As Double)
        s.RadiusSculpt = value
    End Sub
End Class
