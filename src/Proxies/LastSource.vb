''' <summary>
''' Returns the plug-in's LastActiveBackup rather than LastActive, as LastSourceReader does.
''' </summary>
Friend NotInheritable Class LastSource
    Friend Shared Function GetSource(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActiveBackup
    End Function
End Class
