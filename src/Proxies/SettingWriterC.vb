''' <summary>
''' SetValue writes EdgesConstrained; Write stores the Integer Bottom.SubDEdgeLength that
''' SettingReaderS reads.
''' </summary>
Friend NotInheritable Class SettingWriterC
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.EdgesConstrained = value
    End Sub
    Friend Shared Sub Write(ByVal b As Bottom, ByVal value As Integer)
        b.SubDEdgeLength = value
    End Sub
End Class
