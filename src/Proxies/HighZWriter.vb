''' <summary>
''' Stores an integer into the P2PItterations setting that HighZReader.Read returns.
''' </summary>
Friend NotInheritable Class HighZWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.P2PItterations = value
    End Sub
End Class
