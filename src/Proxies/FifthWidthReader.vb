''' <summary>
''' Read returns the settings' SecondM2MCagePointsY count as an Integer.
''' </summary>
Friend NotInheritable Class FifthWidthReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.SecondM2MCagePointsY
    End Function
End Class
