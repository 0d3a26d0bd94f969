Imports Rhino.Display
Imports BrariRex.BrariRex

''' <summary>
''' The running plug-in's model, as the 2D foot steps (Foot.Measure2DFoot) reach it: the active last, foot and
''' document settings, and the perspective view the plug-in works in.
''' </summary>
Friend NotInheritable Class Session
    Public Shared ReadOnly Property Current As New Session()

    Public ReadOnly Property Last As Last
        Get
            Return BrariRexPlugIn.Instance.LastActive
        End Get
    End Property

    Public ReadOnly Property Foot As Foot
        Get
            Return BrariRexPlugIn.Instance.ForefootActive
        End Get
    End Property

    Public ReadOnly Property Settings As DocumentSettings
        Get
            Return BrariRexPlugIn.Instance.CurrentDocumentSettings
        End Get
    End Property

    Public ReadOnly Property View As RhinoView
        Get
            Return BrariRexPlugIn.Instance.PerspectiveView
        End Get
    End Property
End Class
