''' <summary>
''' Stores the given Integer in the settings' SecondP2PCagePointsX without validation.
''' </summary>
Friend NotInheritable Class kz
    Friend Shared Sub tsz(s As DocumentSettings, value As Integer)
        s.SecondP2PCagePointsX = value
    End Sub
End Class
