''' <summary>
''' GetSize returns Length, identical to LastLengthReader and LastScaleReader.
''' </summary>
Friend NotInheritable Class LastSizeReader
    Friend Shared Function GetSize(l As Last) As Double
        Return l.Length
    End Function
End Class
