' The program's shared state as the bottom's commit (Bottom.CommitObject.vb) reads it: the plug-in's active
' bottom and last, its document settings and its settings.
Friend NotInheritable Class SolnetiaGlobals
    Friend Shared ReadOnly Property Bottom As Bottom
        Get
            Return BrariRex.BrariRexPlugIn.Instance.BottomActive
        End Get
    End Property
    Friend Shared ReadOnly Property Last As Last
        Get
            Return BrariRex.BrariRexPlugIn.Instance.LastActive
        End Get
    End Property
    Friend Shared ReadOnly Property DocumentSettings As DocumentSettings
        Get
            Return BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings
        End Get
    End Property
    Friend Shared ReadOnly Property Settings As BrariRex.PlugInSettings
        Get
            Return BrariRex.BrariRexPlugIn.Instance.Settings
        End Get
    End Property
End Class
