''' <summary>
''' Reads Last.SubDEdgeLength as a Double; SettingWriterA.Write sets it.
''' </summary>
Friend NotInheritable Class SettingReaderQ
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.SubDEdgeLength
    End Function
End Class
