''' <summary>
''' Overwrites DocumentSettings.SecondM2MCagePointsX with value, which FourthHeightReader then
''' returns.
''' </summary>
Friend NotInheritable Class FourthHeightWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.SecondM2MCagePointsX = value
    End Sub
End Class
