''' <summary>
''' Stores the given Integer in the settings' M2MCagePointsZ without validation.
''' </summary>
Friend NotInheritable Class kw
    Friend Shared Sub tst(s As DocumentSettings, value As Integer)
        s.M2MCagePointsZ = value
    End Sub
End Class
