Friend NotInheritable Class LastSettingsSource
    Friend Shared Function [Get](p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetLast(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetSettings(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    ' A last's settings are the last itself (the document stores the active last as its last settings).
    Friend Shared Function GetSettings(o As Last) As Last
        Return o
    End Function
End Class
