''' <summary>
''' Writes the supplied Integer into the settings' P2PCagePointsX as given.
''' </summary>
Friend NotInheritable Class kr
    Friend Shared Sub tsj(s As DocumentSettings, value As Integer)
        s.P2PCagePointsX = value
    End Sub
End Class
