''' <summary>
''' Replaces the plug-in's LastActive with the given last, which LastSettingsSource then returns.
''' </summary>
Friend NotInheritable Class LastStore
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Last)
        p.LastActive = value
    End Sub
End Class
