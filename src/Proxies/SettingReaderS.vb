''' <summary>
''' Reads Bottom.SubDEdgeLength as an Integer; SettingWriterC.Write sets it.
''' </summary>
Friend NotInheritable Class SettingReaderS
    Friend Shared Function Read(ByVal b As Bottom) As Integer
        Return b.SubDEdgeLength
    End Function
End Class
