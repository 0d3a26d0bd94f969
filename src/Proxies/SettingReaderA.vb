''' <summary>
''' Reads the PrePartitionLast Boolean flag from the given Last object.
''' </summary>
Friend NotInheritable Class SettingReaderA
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.PrePartitionLast
    End Function
End Class
