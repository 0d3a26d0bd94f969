''' <summary>
''' Returns the P2PItterations integer held by the given DocumentSettings.
''' </summary>
Friend NotInheritable Class HighZReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.P2PItterations
    End Function
End Class
