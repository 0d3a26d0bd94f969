''' <summary>
''' Returns the integer M2MCagePointsY stored in the given DocumentSettings instance.
''' </summary>
Friend NotInheritable Class SmallToeWidthReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.M2MCagePointsY
    End Function
End Class
