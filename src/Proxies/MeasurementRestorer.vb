''' <summary>
''' Assigns the given Last as the plug-in's LastActive, replacing the current one.
''' </summary>
Friend NotInheritable Class MeasurementRestorer
    Friend Shared Sub Restore(p As BrariRex.BrariRexPlugIn, o As Last)
        p.LastActive = o
    End Sub
End Class
