' Members of BrariRexPlugIn that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Namespace BrariRex
Partial Public Class BrariRexPlugIn
    ' Part #39 (morph): the names the morph and depth commands use for the plug-in's members.
    Public ReadOnly Property IsLicensed As Boolean
        Get
            Return CheckLicense()
        End Get
    End Property
    Public Sub ShowLicenseDialog()
        Preview()
    End Sub
    Public Sub ShowLicenceWarning()
        Preview()
    End Sub
    ''' <summary>The edition text, as the twin ChangeComponentParameterization compares it.</summary>
    Public ReadOnly Property ActiveModule As String
        Get
            Return LicenceType
        End Get
    End Property
    Public Property CommandCanceled As Boolean
        Get
            Return IsSuspended
        End Get
        Set(value As Boolean)
            IsSuspended = value
        End Set
    End Property
    ''' <summary>The settings whose editing flag tells an operation is running (SingletonHolder476/477).</summary>
    Public ReadOnly Property ActiveOperation As DocumentSettings
        Get
            Return CurrentDocumentSettings
        End Get
    End Property
    Public ReadOnly Property DocSettings As DocumentSettings
        Get
            Return CurrentDocumentSettings
        End Get
    End Property
    Public ReadOnly Property Last As Last
        Get
            Return LastActive
        End Get
    End Property
    Public ReadOnly Property Insert As Insert
        Get
            Return InsertActive
        End Get
    End Property
    Public ReadOnly Property Bottom As Bottom
        Get
            Return BottomActive
        End Get
    End Property
    Public ReadOnly Property Foot As Foot
        Get
            Return ForefootActive
        End Get
    End Property
    ''' <summary>As the twin NewMorphScriptable: the busy state is the suspension flag (SingletonHolder473), the document the plug-in's (SingletonHolder529).</summary>
    Public Sub SetBusy(value As Boolean)
        IsSuspended = value
    End Sub
    Public Sub UpdateFromDocument(doc As RhinoDoc)
        Me.Doc = doc
    End Sub
End Class
End Namespace
