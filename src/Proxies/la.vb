''' <summary>
''' Writes the supplied Integer into the settings' SecondP2PCagePointsY as given.
''' </summary>
Friend NotInheritable Class la
    Friend Shared Sub ttb(s As DocumentSettings, value As Integer)
        s.SecondP2PCagePointsY = value
    End Sub
End Class
