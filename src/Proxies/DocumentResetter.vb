''' <summary>
''' Sets ImportingParameters on the plug-in instance to the given flag.
''' </summary>
Friend NotInheritable Class DocumentResetter
    Friend Shared Sub Reset(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.ImportingParameters = value
    End Sub
End Class
