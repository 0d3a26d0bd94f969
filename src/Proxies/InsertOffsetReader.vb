''' <summary>
''' Read and GetOffset both return the Insert's WallOffset, so they always agree; InsertSetter10 is
''' the matching writer.
''' </summary>
Friend NotInheritable Class InsertOffsetReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.WallOffset
    End Function
    Friend Shared Function GetOffset(o As Insert) As Double
        Return o.WallOffset
    End Function
End Class
