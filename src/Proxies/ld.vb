''' <summary>
''' Writes the supplied Integer into the settings' SecondM2MCagePointsY as given.
''' </summary>
Friend NotInheritable Class ld
    Friend Shared Sub tth(s As DocumentSettings, value As Integer)
        s.SecondM2MCagePointsY = value
    End Sub
End Class
