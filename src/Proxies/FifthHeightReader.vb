''' <summary>
''' Read returns the settings' SecondM2MCagePointsZ count as an Integer.
''' </summary>
Friend NotInheritable Class FifthHeightReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.SecondM2MCagePointsZ
    End Function
End Class
