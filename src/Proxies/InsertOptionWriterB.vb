''' <summary>
''' Writes ArchHeightAsRatioOfArchLength, as InsertOptionSetter4 also does; InsertOptionReaderB
''' reads it back.
''' </summary>
Friend NotInheritable Class InsertOptionWriterB
    Friend Shared Sub SetValue(o As Insert, value As Boolean)
        o.ArchHeightAsRatioOfArchLength = value
    End Sub
End Class
