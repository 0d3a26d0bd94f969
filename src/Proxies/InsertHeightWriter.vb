''' <summary>
''' Assigns the given Double to InsertHeight, which InsertHeightReader reads back.
''' </summary>
Friend NotInheritable Class InsertHeightWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.InsertHeight = value
    End Sub
End Class
