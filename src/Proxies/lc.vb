''' <summary>
''' Stores the given Integer in the settings' SecondM2MCagePointsX without validation.
''' </summary>
Friend NotInheritable Class lc
    Friend Shared Sub ttf(s As DocumentSettings, value As Integer)
        s.SecondM2MCagePointsX = value
    End Sub
End Class
