''' <summary>
''' Sets the settings' SecondP2PCagePointsZ to the passed Integer, unchecked.
''' </summary>
Friend NotInheritable Class lb
    Friend Shared Sub ttd(s As DocumentSettings, value As Integer)
        s.SecondP2PCagePointsZ = value
    End Sub
End Class
