''' <summary>
''' GetLength and Read both return the insert's InsertLength, which InsertLengthWriter.Write sets.
''' </summary>
Friend NotInheritable Class InsertLengthReader
    Friend Shared Function GetLength(o As Insert) As Double
        Return o.InsertLength
    End Function
    Friend Shared Function Read(o As Insert) As Double
        Return o.InsertLength
    End Function
End Class
