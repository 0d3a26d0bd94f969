''' <summary>
''' Returns Length, matching LastLengthReader and LastSizeReader.
''' </summary>
Friend NotInheritable Class LastValueReaderA
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.Length
    End Function
End Class
