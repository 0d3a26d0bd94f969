''' <summary>
''' Sets the settings' P2PCagePointsY to the passed Integer, unchecked.
''' </summary>
Friend NotInheritable Class ks
    Friend Shared Sub tsl(s As DocumentSettings, value As Integer)
        s.P2PCagePointsY = value
    End Sub
End Class
