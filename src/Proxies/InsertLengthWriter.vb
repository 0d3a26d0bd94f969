''' <summary>
''' Assigns the given Double to the insert's InsertLength, which InsertLengthReader reads back.
''' </summary>
Friend NotInheritable Class InsertLengthWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.InsertLength = value
    End Sub
End Class
