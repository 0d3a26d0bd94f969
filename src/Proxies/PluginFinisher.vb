''' <summary>
''' Finish asks the plug-in to store its geometries as JSON strings.
''' </summary>
Friend NotInheritable Class PluginFinisher
    Friend Shared Sub Finish(p As BrariRex.BrariRexPlugIn)
        p.StoreGeometriesAsJsonStrings()
    End Sub
End Class
