' The helpers MorphFFD calls and that no file declares (DESIGN.md, "Members that exist nowhere"). Its
' twin AdjustMaterial makes the same calls in the same order through AdjustMaterialFunctions: the
' licence check and its message, the suspension, the panel's window, the editing flag, the
' document, the perspective view and the initialized flag.
Imports Rhino

Namespace BrariRex

Friend Module MorphFFDFunctions

    ''' <summary>The plug-in.</summary>
    Friend NotInheritable Class Data
        Friend Shared ReadOnly Property Current As BrariRexPlugIn
            Get
                Return BrariRexPlugIn.Instance
            End Get
        End Property
    End Class

    ''' <summary>The licence check every command starts with.</summary>
    Friend NotInheritable Class Validation
        Friend Shared Function ValidParameters(p As BrariRexPlugIn) As Boolean
            Return p.CheckLicense()
        End Function
    End Class

    ''' <summary>What a command shows when the licence check fails.</summary>
    Friend NotInheritable Class Command_History
        Friend Shared Sub SaveToCommand_History(p As BrariRexPlugIn)
            p.Preview()
        End Sub
    End Class

    ''' <summary>Sets whether the plug-in is suspended.</summary>
    Friend NotInheritable Class Settings
        Friend Shared Sub SaveToSettings(p As BrariRexPlugIn, value As Boolean)
            p.IsSuspended = value
        End Sub
    End Class

    ''' <summary>The panel's window and the plug-in's perspective view.</summary>
    Friend NotInheritable Class Sync_Windows
        Friend Shared Sub DisableUserControl(c As Control, value As Boolean)
            c.Enabled = value
        End Sub

        Friend Shared Sub SyncViews(p As BrariRexPlugIn)
            p.PopulatePerspectiveView()
        End Sub
    End Class

    ''' <summary>The plug-in's document and its initialized flag.</summary>
    Friend NotInheritable Class Functions
        Friend Shared Sub SaveToSearchedComamnds(p As BrariRexPlugIn, doc As RhinoDoc)
            p.Doc = doc
        End Sub

        Friend Shared Sub ShowLandmarks(p As BrariRexPlugIn, value As Boolean)
            p.IsInitialized = value
        End Sub
    End Class

End Module

Partial Friend Module AdjustMaterialFunctions

    Partial Friend NotInheritable Class Licensing
        ''' <summary>Whether a design is being edited, as AdjustMaterial asks at this step.</summary>
        Friend Shared Function IsTrialVersion(settings As DocumentSettings) As Boolean
            Return settings.CurrentlyEditing
        End Function
    End Class

End Module

End Namespace
