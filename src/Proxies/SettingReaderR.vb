''' <summary>
''' Reads Insert.SubDEdgeLength as a Double; SettingWriterB.Write sets it.
''' </summary>
Friend NotInheritable Class SettingReaderR
    Friend Shared Function Read(ByVal s As Insert) As Double
        Return s.SubDEdgeLength
    End Function
End Class
