''' <summary>
''' Sets the settings' M2MCagePointsY to the passed Integer, unchecked.
''' </summary>
Friend NotInheritable Class kv
    Friend Shared Sub tsr(s As DocumentSettings, value As Integer)
        s.M2MCagePointsY = value
    End Sub
End Class
