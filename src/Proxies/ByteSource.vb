''' <summary>
''' Hands callers the plug-in's persistent settings. Each of its six functions returns p.Settings as
''' it is, so any one can stand in for another, and the name a caller picks changes nothing about
''' the object that comes back.
''' </summary>
Friend NotInheritable Class ByteSource
    Friend Shared Function GetData(p As BrariRex.BrariRexPlugIn) As Rhino.PersistentSettings
        Return p.Settings
    End Function
    Friend Shared Function GetProfile(p As BrariRex.BrariRexPlugIn) As Rhino.PersistentSettings
        Return p.Settings
    End Function
    Friend Shared Function GetResources(p As BrariRex.BrariRexPlugIn) As Rhino.PersistentSettings
        Return p.Settings
    End Function
    Friend Shared Function GetSource(p As BrariRex.BrariRexPlugIn) As Rhino.PersistentSettings
        Return p.Settings
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Rhino.PersistentSettings
        Return p.Settings
    End Function
    Friend Shared Function uxd(p As BrariRex.BrariRexPlugIn) As Rhino.PersistentSettings
        Return p.Settings
    End Function
End Class

