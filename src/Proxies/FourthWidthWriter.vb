''' <summary>
''' Overwrites DocumentSettings.SecondP2PCagePointsZ with value, which FourthWidthReader then
''' returns.
''' </summary>
Friend NotInheritable Class FourthWidthWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.SecondP2PCagePointsZ = value
    End Sub
End Class
