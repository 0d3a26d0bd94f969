''' <summary>
''' Write assigns an Integer to the settings' SecondM2MCagePointsZ, which FifthHeightReader reads.
''' </summary>
Friend NotInheritable Class FifthHeightWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.SecondM2MCagePointsZ = value
    End Sub
End Class
