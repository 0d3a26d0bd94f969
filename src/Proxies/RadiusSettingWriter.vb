''' <summary>
''' Assigns RadiusSculpt on the document settings, and RadiusSetting reads it back.
''' </summary>
Friend NotInheritable Class RadiusSettingWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Double)
        s.RadiusSculpt = value
    End Sub
End Class
