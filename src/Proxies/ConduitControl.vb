''' <summary>
''' Both subs set the settings' UsingConduits flag to value; they differ only in name.
''' </summary>
Friend NotInheritable Class ConduitControl
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.UsingConduits = value
    End Sub
    Friend Shared Sub SetFlag(s As DocumentSettings, value As Boolean)
        s.UsingConduits = value
    End Sub
End Class
