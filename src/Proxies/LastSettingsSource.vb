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
End Class
