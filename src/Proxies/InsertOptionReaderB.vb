''' <summary>
''' Returns ArchHeightAsRatioOfArchLength, the Boolean written by both InsertOptionWriterB and
''' InsertOptionSetter4.
''' </summary>
Friend NotInheritable Class InsertOptionReaderB
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.ArchHeightAsRatioOfArchLength
    End Function
End Class
