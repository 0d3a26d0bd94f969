''' <summary>
''' Sets IsInitialized on the given plug-in object to the passed flag.
''' </summary>
Friend NotInheritable Class PreferenceStore
    Friend Shared Sub SetFlag(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
End Class
