''' <summary>
''' Sets the settings' M2MItterations to the passed Integer, unchecked.
''' </summary>
Friend NotInheritable Class kp
    Friend Shared Sub tsf(s As DocumentSettings, value As Integer)
        s.M2MItterations = value
    End Sub
End Class
