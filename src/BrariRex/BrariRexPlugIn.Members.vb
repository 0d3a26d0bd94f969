' Members of BrariRexPlugIn that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Namespace BrariRex
Partial Public Class BrariRexPlugIn
    ' The fit commands: whether the 3D mouse library started; a parameter by group and
    ' name from a part's named parameters, or the default.
    Public Property blnNavLibSuccessfullyInitialized As Boolean
    Public Shared Function GetParameter(group As String, name As String, info As Dictionary(Of String, String), defaultValue As String) As String
        Dim value As String = Nothing
        If info IsNot Nothing AndAlso info.TryGetValue(group & name, value) Then Return value
        Return defaultValue
    End Function
    ' Commands that change the last
    ' The licence check and its message, under the names the other versions' commands use.
    Public ReadOnly Property IsLicensed As Boolean
        Get
            Return CheckLicense()
        End Get
    End Property
    Public Sub ShowLicenseDialog()
        Preview()
    End Sub
    Public Sub ShowLicenseMessage()
        Preview()
    End Sub
   Public Sub SetActiveMode(value As Boolean)
      IsSuspended = value
   End Sub
   ' FlattenSole's gate compares the mode as its twins (MakeOrthotic, PrintPrep, VacuumForm through
   ' ActiveModule) compare the licence type.
   Public ReadOnly Property CurrentMode As String
      Get
         Return LicenceType
      End Get
   End Property
   ' GazeAtLast hides or shows again the pieces it then adds as meshes and breps for its views:
   ' the bottom's objects, the last's (the trees are made from it) and the document's meshes.
   Public Sub ToggledBottom()
      ToggleObjects(RhinoDoc.ActiveDoc, BottomActive)
   End Sub
   Public Sub ToggledTrees(doc As RhinoDoc)
      ToggleObjects(doc, LastActive)
   End Sub
   Public Sub ToggledMeshes()
      Dim doc As RhinoDoc = RhinoDoc.ActiveDoc
      For Each obj As RhinoObject In doc.Objects.Where(Function(o) TypeOf o.Geometry Is Mesh).ToList()
         If Not obj.Visible Then doc.Objects.Show(obj, True) Else doc.Objects.Hide(obj, True)
      Next
   End Sub
   Private Shared Sub ToggleObjects(doc As RhinoDoc, owner As Object)
      If owner Is Nothing Then Return
      For Each prop As System.Reflection.PropertyInfo In owner.GetType().GetProperties().Where(Function(pi) pi.PropertyType Is GetType(Guid) AndAlso pi.GetIndexParameters().Length = 0)
         Dim obj As RhinoObject = doc.Objects.FindId(CType(prop.GetValue(owner), Guid))
         If obj Is Nothing Then Continue For
         If Not obj.Visible Then doc.Objects.Show(obj, True) Else doc.Objects.Hide(obj, True)
      Next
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
   ' The insole's data (CreateInsole): the active insert, which holds the solid foot, the sole
   ' plate and the thickness.
   Public ReadOnly Property rvtInstance As Insert
      Get
         Return InsertActive
      End Get
   End Property
   Public ReadOnly Property InsoleSetting As Insert
      Get
         Return InsertActive
      End Get
   End Property
   ' The licence check and its message, the suspension and the mode, as CommandEvents names them.
    Public Sub ShowLicenseForm()
        Preview()
    End Sub

    ''' <summary>What a command does when the licence check fails: it shows the refusal.</summary>
    Public Sub KeyActivate()
        Preview()
    End Sub

    ' The suspension a command lifts after its licence check.
    Public Property MirrorMode As Boolean
        Get
            Return IsSuspended
        End Get
        Set(value As Boolean)
            IsSuspended = value
        End Set
    End Property
    Public Property IsBusy As Boolean
        Get
            Return IsSuspended
        End Get
        Set(value As Boolean)
            IsSuspended = value
        End Set
    End Property

    ''' <summary>Sets or clears the plug-in's suspension while a command works.</summary>
    Public Sub SetBusy(value As Boolean)
        IsSuspended = value
    End Sub
    Public Sub UpdateFromDocument(doc As RhinoDoc)
        Me.Doc = doc
    End Sub
    Public Sub SetToolMode(value As Boolean)
        IsSuspended = value
    End Sub

    ' The work mode a command compares with its own is the licence type (as SingletonHolder573).
    Public Property WorkMode As String
        Get
            Return LicenceType
        End Get
        Set(value As String)
            LicenceType = value
        End Set
    End Property
    Public ReadOnly Property ActiveTool As String
        Get
            Return LicenceType
        End Get
    End Property

    ' The active parts and the document settings under the other versions' names.
    Public Property CurrentLast As Last
        Get
            Return LastActive
        End Get
        Set(value As Last)
            LastActive = value
        End Set
    End Property

    ''' <summary>The gate a command passes before its work: a script run in its place.</summary>
    Public ReadOnly Property CommandGate As New CommandGate()
    ' Joints, pins and the parts of a shoe
    ''' <summary>The active last, as the commands of the shoe parts read it.</summary>
    Public ReadOnly Property Last As Last
        Get
            Return LastActive
        End Get
    End Property
    Public Property LastData As Last
        Get
            Return LastActive
        End Get
        Set(value As Last)
            LastActive = value
        End Set
    End Property

    ''' <summary>The active insert.</summary>
    Public ReadOnly Property Insert As Insert
        Get
            Return InsertActive
        End Get
    End Property
    Public Property Foot As Foot
        Get
            Return ForefootActive
        End Get
        Set(value As Foot)
            ForefootActive = value
        End Set
    End Property
    Public Property Bottom As Bottom
        Get
            Return BottomActive
        End Get
        Set(value As Bottom)
            BottomActive = value
        End Set
    End Property
    Public ReadOnly Property LicenseInfo As DocumentSettings
        Get
            Return CurrentDocumentSettings
        End Get
    End Property
    Public Property Model As DocumentSettings
        Get
            Return CurrentDocumentSettings
        End Get
        Set(value As DocumentSettings)
            CurrentDocumentSettings = value
        End Set
    End Property
    Public Property DocSettings As DocumentSettings
        Get
            Return CurrentDocumentSettings
        End Get
        Set(value As DocumentSettings)
            CurrentDocumentSettings = value
        End Set
    End Property

    ''' <summary>The settings of the current document.</summary>
    Public ReadOnly Property DocumentSettings As DocumentSettings
        Get
            Return CurrentDocumentSettings
        End Get
    End Property
    Public ReadOnly Property LastFile As DocumentSettings
        Get
            Return CurrentDocumentSettings
        End Get
    End Property

    ' DrawClippingPlanes: the panel's clipping-plane state.
    Public Property SkipClippingPlanes As Boolean
        Get
            Return ClippingPlaneOnEdit
        End Get
        Set(value As Boolean)
            ClippingPlaneOnEdit = value
        End Set
    End Property
    Public ReadOnly Property ClippingPlanesOn As Boolean
        Get
            Return ClippingPlaneEnabled
        End Get
    End Property
    Public ReadOnly Property InvertClippingPlane As Boolean
        Get
            Return PositiveClippingPlane
        End Get
    End Property
    Public ReadOnly Property ClippingPosition As Double
        Get
            Return TrackBarClippingPlaneValue
        End Get
    End Property

    ''' <summary>
    ''' Asks for a named number on the command line; the value passed in is the default and is
    ''' kept when the prompt is cancelled.
    ''' </summary>
    Public Shared Function GetParameter(prompt As String, acceptNothing As Boolean, ByRef value As Double) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetNumber(prompt, acceptNothing, value)
    End Function

    ' GradeFootwearForm: the insole, its flattened lines and outline and their ids, the overall
    ' dimensions' ids and attributes.
    Public ReadOnly Property Insole As Insert
        Get
            Return InsertActive
        End Get
    End Property
    Public Property BallLine As Line
        Get
            Return FlattenedBallLine
        End Get
        Set(value As Line)
            FlattenedBallLine = value
        End Set
    End Property
    Public ReadOnly Property LastOutlineFlattened As Curve
        Get
            Return LastCopyMeshUnrolledOutline
        End Get
    End Property
    Public ReadOnly Property FlattenedInsoleGuid As Guid
        Get
            Return FlattenedInsoleDupMirroredID
        End Get
    End Property
    Public Property LengthDimensionGuid As Guid
        Get
            Return DOverallLastLengthID
        End Get
        Set(value As Guid)
            DOverallLastLengthID = value
        End Set
    End Property
    Public Property WidthDimensionGuid As Guid
        Get
            Return DOverallBallWidthID
        End Get
        Set(value As Guid)
            DOverallBallWidthID = value
        End Set
    End Property
    Public Property DimensionAttributes As Object
        Get
            Return CurrentDocumentSettings.LastDimensionsAttributes
        End Get
        Set(value As Object)
            CurrentDocumentSettings.LastDimensionsAttributes = value
        End Set
    End Property

    ''' <summary>Trims a Brep by the bounds of a cutter Brep (BrepOperations.TrimBrepByBounds).</summary>
    Public Shared Function TrimBrep(doc As RhinoDoc, b As Brep, blocks As Brep, extend As Boolean, shortCurve As Boolean) As Brep
        Return TrimBrepByBounds(doc, b, blocks, extend, shortCurve)
    End Function
    ' Feet: the active model under the names the foot files read it by.
    Friend ReadOnly Property FootSettings As Foot
        Get
            Return ForefootActive
        End Get
    End Property
    ''' <summary>MorphFFD's licence argument: the settings whose editing flag its twin AdjustMaterial checks there.</summary>
    Public ReadOnly Property License As DocumentSettings
        Get
            Return CurrentDocumentSettings
        End Get
    End Property
    ''' <summary>The state Commands.FormAndDepthCommands's commands run in: the licence check passed (StateManagement.GetState).</summary>
    Public Const activeWithBridedor2 As Boolean = True
    ''' <summary>The form the placement commands add to the panel: the flatten form.</summary>
    Public Shared ReadOnly Property morphFlattenForm As Type
        Get
            Return GetType(FlattenForm)
        End Get
    End Property
    ' The top piece's data is the active bottom.
    Public Property BottomData As Bottom
        Get
            Return BottomActive
        End Get
        Set(value As Bottom)
            BottomActive = value
        End Set
    End Property
    ' Feet: the active foot under the name the import form uses.
    Friend Property CurrentFoot As Foot
        Get
            Return ForefootActive
        End Get
        Set(value As Foot)
            ForefootActive = value
        End Set
    End Property
    ' CreateMetPad (another version's names, read as the twin AddMetpad and the
    ' preamble of CreateToeCrest read them): the licence check and its refusal, the suspension,
    ' the plug-in's document and view, and the foot whose size scales the pad.
    Public ReadOnly Property IfBrariRexLoginBtnClicked As Boolean
        Get
            Return CheckLicense()
        End Get
    End Property
    Public Sub ShowLoginMessage()
        Preview()
    End Sub
    Public Property ifEditStarted As Boolean
        Get
            Return IsSuspended
        End Get
        Set(value As Boolean)
            IsSuspended = value
        End Set
    End Property
    Public Property ifViewChanged As Boolean
        Get
            Return IsInitialized
        End Get
        Set(value As Boolean)
            IsInitialized = value
        End Set
    End Property
    Public ReadOnly Property MetPadSettings As DocumentSettings
        Get
            Return CurrentDocumentSettings
        End Get
    End Property
    Public ReadOnly Property CreateMetPadInstance As Insert
        Get
            Return InsertActive
        End Get
    End Property
    Public Sub UpdatedCreateMetPadInstance(doc As RhinoDoc)
        Me.Doc = doc
    End Sub
    Public Sub EditInsoleButtonClicked()
        PopulatePerspectiveView()
    End Sub
    Public ReadOnly Property CreateMetPadView As Rhino.Display.RhinoView
        Get
            Return PerspectiveView
        End Get
    End Property
    Public ReadOnly Property PeSetting As Foot
        Get
            Return ForefootActive
        End Get
    End Property
    ' VacuumForm: the document load under the names the vacuum form uses.
    Public Function IsDocumentLoaded() As Boolean
        Return IsInitialized
    End Function
    Public Sub LoadDocument(doc As RhinoDoc, deleteObjects As Boolean, addObjects As Boolean, scriptable As Boolean)
        Initialize(doc, deleteObjects, addObjects, scriptable)
    End Sub
End Class
End Namespace
