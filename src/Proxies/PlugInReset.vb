''' <summary>
''' Reset calls the plug-in's PopulateClasses.
''' </summary>
Friend NotInheritable Class PlugInReset
    Friend Shared Sub Reset(p As BrariRex.BrariRexPlugIn)
        p.PopulateClasses()
    End Sub
End Class
