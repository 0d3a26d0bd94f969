''' <summary>
''' Replaces Rhino's application-wide object snap modes, which affects every later point pick.
''' </summary>
Friend NotInheritable Class OsnapSettings
    Friend Shared Sub SetModes(modes As Rhino.ApplicationSettings.OsnapModes)
        Rhino.ApplicationSettings.ModelAidSettings.OsnapModes = modes
    End Sub
    ''' <summary>
    ''' Identical to SetModes; both assign the same global setting.
    ''' </summary>
    Friend Shared Sub SetOsnapModes(modes As Rhino.ApplicationSettings.OsnapModes)
        Rhino.ApplicationSettings.ModelAidSettings.OsnapModes = modes
    End Sub
End Class
