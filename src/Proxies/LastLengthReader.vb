''' <summary>
''' Returns the last's Length; LastScaleReader, LastSizeReader and LastValueReaderA return the same
''' property.
''' </summary>
Friend NotInheritable Class LastLengthReader
    Friend Shared Function GetLength(o As Last) As Double
        Return o.Length
    End Function
End Class
