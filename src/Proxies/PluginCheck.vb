Friend NotInheritable Class PluginCheck
    ' The new build: the main form's document command (the panel path, or the command-line report
    ' path for the scriptable command).
    Friend Shared Sub Run(doc As Rhino.RhinoDoc, noPlug As Boolean)
        MainForm.RunDocumentCommand(doc, noPlug)
    End Sub
End Class
