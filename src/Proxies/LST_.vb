''' <summary>
''' Item hands back the plug-in's LastActive value as currently set, with no fallback.
''' </summary>
Friend NotInheritable Class LST_
    Friend Shared Function Item(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
End Class
