''' <summary>
''' Returns Environment.NewLine, the platform's line break sequence, on every call.
''' </summary>
Friend NotInheritable Class EmptyStringProvider
    Friend Shared Function GetValue() As String
        Return System.Environment.NewLine
    End Function
End Class
