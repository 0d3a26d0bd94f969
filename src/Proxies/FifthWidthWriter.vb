''' <summary>
''' Write assigns an Integer to the settings' SecondM2MCagePointsY, which FifthWidthReader reads.
''' </summary>
Friend NotInheritable Class FifthWidthWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.SecondM2MCagePointsY = value
    End Sub
End Class
