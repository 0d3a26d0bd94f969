''' <summary>
''' Reads Last.PatchingUSpans as an Integer; SettingWriterD.Write sets it.
''' </summary>
Friend NotInheritable Class SettingReaderT
    Friend Shared Function Read(ByVal l As Last) As Integer
        Return l.PatchingUSpans
    End Function
End Class
