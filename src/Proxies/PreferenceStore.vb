Friend NotInheritable Class PreferenceStore
    Friend Shared Sub SetFlag(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub yga(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
End Class
