''' <summary>
''' Returns the integer M2MCagePointsZ stored in the given DocumentSettings instance.
''' </summary>
Friend NotInheritable Class SmallToeHeightReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.M2MCagePointsZ
    End Function
End Class
