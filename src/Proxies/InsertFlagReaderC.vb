''' <summary>
''' Returns the insert's FullLength flag as a Boolean.
''' </summary>
Friend NotInheritable Class InsertFlagReaderC
    Friend Shared Function Read(ByVal s As Insert) As Boolean
        Return s.FullLength
    End Function
End Class
