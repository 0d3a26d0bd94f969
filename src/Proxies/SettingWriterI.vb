''' <summary>
''' Stores a Double into the document's DesiredUpperThickness setting.
''' </summary>
Friend NotInheritable Class SettingWriterI
    Friend Shared Sub SetValue(s As DocumentSettings, value As Double)
        s.DesiredUpperThickness = value
    End Sub
End Class
