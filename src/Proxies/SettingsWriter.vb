''' <summary>
''' Calls the plug-in's StoreGeometriesAsJsonStrings; it takes no value and returns nothing.
''' </summary>
Friend NotInheritable Class SettingsWriter
    Friend Shared Sub Write(p As BrariRex.BrariRexPlugIn)
        p.StoreGeometriesAsJsonStrings()
    End Sub
End Class
