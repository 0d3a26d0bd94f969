''' <summary>
''' Read, GetWidth and GetValue all return an Insert's InsertWidth, so all three always agree;
''' InsertWidthWriter sets it.
''' </summary>
Friend NotInheritable Class InsertWidthReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.InsertWidth
    End Function
    Friend Shared Function GetWidth(o As Insert) As Double
        Return o.InsertWidth
    End Function
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.InsertWidth
    End Function
End Class
