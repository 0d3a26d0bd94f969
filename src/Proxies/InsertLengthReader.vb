Friend NotInheritable Class InsertLengthReader
    Friend Shared Function GetLength(o As Insert) As Double
        Return o.SandalThickness
    End Function
End Class
