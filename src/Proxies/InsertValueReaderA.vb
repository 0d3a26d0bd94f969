''' <summary>
''' Returns ShellThickness, the same read InsertValueReader makes.
''' </summary>
Friend NotInheritable Class InsertValueReaderA
    Friend Shared Function Read(ByVal s As Insert) As Double
        Return s.ShellThickness
    End Function
End Class
