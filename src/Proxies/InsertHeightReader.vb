''' <summary>
''' Read and GetValue both return the insert's InsertHeight, which InsertHeightWriter.Write sets.
''' </summary>
Friend NotInheritable Class InsertHeightReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.InsertHeight
    End Function
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.InsertHeight
    End Function
End Class
