''' <summary>
''' Returns InsertDepthAtHeel, the value InsertSetter06 writes.
''' </summary>
Friend NotInheritable Class InsertValueReaderE
    Friend Shared Function Read(ByVal s As Insert) As Double
        Return s.InsertDepthAtHeel
    End Function
End Class
