''' <summary>
''' Stores a Double into the document's RadiusSmooth setting.
''' </summary>
Friend NotInheritable Class SettingWriterF
    Friend Shared Sub SetValue(s As DocumentSettings, value As Double)
        s.RadiusSmooth = value
    End Sub
End Class
