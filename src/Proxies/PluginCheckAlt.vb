''' <summary>
''' Ten predicates over a BrariRexPlugIn, and every one returns IsInitialized unchanged, so their
''' different names never select different checks. The flag they read is the one
''' PlugInStateWriter.SetLoaded writes, so changing how it is set changes all ten answers together.
''' </summary>
Friend NotInheritable Class PluginCheckAlt
    Friend Shared Function Check(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsInitialized
    End Function
    ''' <summary>
    ''' HasLicense and IsLicensed also read only the initialization flag; no other plug-in state is
    ''' consulted.
    ''' </summary>
    Friend Shared Function HasLicense(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsInitialized
    End Function
    Friend Shared Function Invoke(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsInitialized
    End Function
    Friend Shared Function IsInitialized(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsInitialized
    End Function
    Friend Shared Function IsLicensed(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsInitialized
    End Function
    Friend Shared Function IsLoaded(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsInitialized
    End Function
    Friend Shared Function IsModePieCut(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsInitialized
    End Function
    Friend Shared Function IsReady(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsInitialized
    End Function
    Friend Shared Function IsRunning(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsInitialized
    End Function
    Friend Shared Function trz(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsInitialized
    End Function
End Class

