''' <summary>
''' Assigns InsertWidth, which InsertWidthReader's three methods read back.
''' </summary>
Friend NotInheritable Class InsertWidthWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.InsertWidth = value
    End Sub
End Class
