''' <summary>
''' Sets the settings' SecondM2MCagePointsZ to the passed Integer, unchecked.
''' </summary>
Friend NotInheritable Class le
    Friend Shared Sub ttj(s As DocumentSettings, value As Integer)
        s.SecondM2MCagePointsZ = value
    End Sub
End Class
