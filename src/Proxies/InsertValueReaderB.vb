''' <summary>
''' Returns WallOffset, the value InsertSetter10 writes.
''' </summary>
Friend NotInheritable Class InsertValueReaderB
    Friend Shared Function Read(ByVal s As Insert) As Double
        Return s.WallOffset
    End Function
End Class
