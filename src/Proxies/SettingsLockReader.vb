''' <summary>
''' IsLocked returns the document's UsingConduits flag, unchanged, to the caller.
''' </summary>
Friend NotInheritable Class SettingsLockReader
    Friend Shared Function IsLocked(s As DocumentSettings) As Boolean
        Return s.UsingConduits
    End Function
End Class
