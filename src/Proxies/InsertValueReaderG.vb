''' <summary>
''' Returns an Insert's SupportThickness as a Double.
''' </summary>
Friend NotInheritable Class InsertValueReaderG
    Friend Shared Function Read(ByVal s As Insert) As Double
        Return s.SupportThickness
    End Function
End Class
