''' <summary>
''' Writes the integer SecondP2PCagePointsY, which ThirdHeightReader reads back.
''' </summary>
Friend NotInheritable Class ThirdHeightWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.SecondP2PCagePointsY = value
    End Sub
End Class
