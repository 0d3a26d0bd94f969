''' <summary>
''' Writes the supplied Integer into the settings' SecondP2PItterations as given.
''' </summary>
Friend NotInheritable Class kx
    Friend Shared Sub tsv(s As DocumentSettings, value As Integer)
        s.SecondP2PItterations = value
    End Sub
End Class
