''' <summary>
''' Makes the given Insert the plug-in's InsertActive, the same assignment InsertStore.SetValue
''' makes.
''' </summary>
Friend NotInheritable Class InsertParameterRestorer
    Friend Shared Sub Restore(p As BrariRex.BrariRexPlugIn, o As Insert)
        p.InsertActive = o
    End Sub
End Class
