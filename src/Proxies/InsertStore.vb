''' <summary>
''' Replaces the plug-in's InsertActive with the given Insert, as InsertParameterRestorer.Restore
''' also does.
''' </summary>
Friend NotInheritable Class InsertStore
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Insert)
        p.InsertActive = value
    End Sub
End Class
