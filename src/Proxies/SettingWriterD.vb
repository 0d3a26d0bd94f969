''' <summary>
''' SetValue writes TopAndBottomConstrained; Write stores Last.PatchingUSpans, read by
''' SettingReaderT.
''' </summary>
Friend NotInheritable Class SettingWriterD
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.TopAndBottomConstrained = value
    End Sub
    Friend Shared Sub Write(ByVal l As Last, ByVal value As Integer)
        l.PatchingUSpans = value
    End Sub
End Class
