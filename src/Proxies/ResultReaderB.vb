''' <summary>
''' Returns the AnkleGirth of the Last as a Double, unchanged.
''' </summary>
Friend NotInheritable Class ResultReaderB
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.AnkleGirth
    End Function
End Class
