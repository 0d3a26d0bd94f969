''' <summary>
''' Writes the supplied Integer into the settings' M2MCagePointsX as given.
''' </summary>
Friend NotInheritable Class ku
    Friend Shared Sub tsp(s As DocumentSettings, value As Integer)
        s.M2MCagePointsX = value
    End Sub
End Class
