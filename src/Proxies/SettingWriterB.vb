''' <summary>
''' SetValue writes SmoothingMode, like SettingsModeWriter; Write stores Insert.SubDEdgeLength for
''' SettingReaderR.
''' </summary>
Friend NotInheritable Class SettingWriterB
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.SmoothingMode = value
    End Sub
    Friend Shared Sub Write(ByVal s As Insert, ByVal value As Double)
        s.SubDEdgeLength = value
    End Sub
End Class
