''' <summary>
''' Invoke stores the value in the settings' Amount, which DepthSetting reads.
''' </summary>
Friend NotInheritable Class DepthSettingWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Double)
        s.Amount = value
    End Sub
End Class
