''' <summary>
''' Returns an Insert's SupportBaseHeight as a Double.
''' </summary>
Friend NotInheritable Class InsertValueReaderH
    Friend Shared Function Read(ByVal s As Insert) As Double
        Return s.SupportBaseHeight
    End Function
End Class
