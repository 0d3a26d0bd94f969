''' <summary>
''' Begin calls the plug-in's PopulatePerspectiveView and does nothing else.
''' </summary>
Friend NotInheritable Class CommandStarter
    Friend Shared Sub Begin(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
End Class
