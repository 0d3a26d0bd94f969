''' <summary>
''' Reports the PullToLast Boolean held in the given DocumentSettings.
''' </summary>
Friend NotInheritable Class SecondOffsetSetting
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.PullToLast
    End Function
End Class
