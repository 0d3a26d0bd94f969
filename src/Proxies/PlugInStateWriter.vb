''' <summary>
''' Sets IsInitialized, the flag that every PluginCheckAlt member reads back.
''' </summary>
Friend NotInheritable Class PlugInStateWriter
    Friend Shared Sub SetLoaded(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
End Class
