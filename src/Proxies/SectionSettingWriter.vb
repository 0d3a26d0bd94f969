Friend NotInheritable Class SectionSettingWriter
    ''' <summary>
    ''' Sets the DocumentSettings' UpdateGirths flag, which SectionSetting.Invoke reads back.
    ''' </summary>
    Friend Shared Sub Invoke(s As DocumentSettings, value As Boolean)
        s.UpdateGirths = value
    End Sub
End Class
