''' <summary>
''' Returns the plug-in's LastActiveBackup, whereas MeasurementRestorer writes LastActive.
''' </summary>
Friend NotInheritable Class MeasurementBackup
    Friend Shared Function GetBackup(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActiveBackup
    End Function
End Class
