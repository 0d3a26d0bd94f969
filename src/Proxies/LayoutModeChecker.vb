''' <summary>
''' IsActive returns the settings' UsingConduits flag, unchanged.
''' </summary>
Friend NotInheritable Class LayoutModeChecker
    Friend Shared Function IsActive(s As DocumentSettings) As Boolean
        Return s.UsingConduits
    End Function
End Class
