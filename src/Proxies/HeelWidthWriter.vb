''' <summary>
''' Stores an integer into the P2PCagePointsZ setting, the value HeelWidthReader.Read returns.
''' </summary>
Friend NotInheritable Class HeelWidthWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.P2PCagePointsZ = value
    End Sub
End Class
