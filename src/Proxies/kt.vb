''' <summary>
''' Stores the given Integer in the settings' P2PCagePointsZ without validation.
''' </summary>
Friend NotInheritable Class kt
    Friend Shared Sub tsn(s As DocumentSettings, value As Integer)
        s.P2PCagePointsZ = value
    End Sub
End Class
