''' <summary>
''' Returns InsertDepth, the value InsertSetter05 writes.
''' </summary>
Friend NotInheritable Class InsertValueReaderC
    Friend Shared Function Read(ByVal s As Insert) As Double
        Return s.InsertDepth
    End Function
End Class
