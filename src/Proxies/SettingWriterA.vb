''' <summary>
''' SetValue writes the document's Direction flag; Write stores Last.SubDEdgeLength, read by
''' SettingReaderQ.
''' </summary>
Friend NotInheritable Class SettingWriterA
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.Direction = value
    End Sub
    Friend Shared Sub Write(ByVal l As Last, ByVal value As Double)
        l.SubDEdgeLength = value
    End Sub
End Class
