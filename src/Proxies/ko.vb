''' <summary>
''' Writes the given Integer into the settings' P2PItterations, with no range check.
''' </summary>
Friend NotInheritable Class ko
    Friend Shared Sub tsd(s As DocumentSettings, value As Integer)
        s.P2PItterations = value
    End Sub
End Class
