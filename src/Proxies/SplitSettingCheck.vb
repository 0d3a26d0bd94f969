Friend NotInheritable Class SplitSettingCheck
    Friend Shared Function UseModel(s As DocumentSettings) As Boolean
        Return s.SplitUsingModel
    End Function
End Class
