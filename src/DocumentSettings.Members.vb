' Members of DocumentSettings that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class DocumentSettings
    ' CopyObjectToMultiplePoints: the support points its pick loop saves for placing copies.
    Public Property SupportSavedPoints As List(Of Vector3d) = New List(Of Vector3d)()
    ' The build buttons
    ' The attributes the bottom's commit (Bottom.CommitObject.vb) gives its sole curves and its couplers,
    ' Object-typed like the other attribute sets here. The bottom's are those of LayerBottom.
    Public Function BottomAttributes() As Object
        Return SupportAttributes
    End Function
    Public Property COPAttributes As Object

    ' Joints, pins and the parts of a shoe
    ''' <summary>Whether the document is locked for editing (CurrentlyEditing).</summary>
    Public Property IsLocked As Boolean
        Get
            Return CurrentlyEditing
        End Get
        Set(value As Boolean)
            CurrentlyEditing = value
        End Set
    End Property
    Public Property IsEmpty As Boolean
        Get
            Return CurrentlyEditing
        End Get
        Set(value As Boolean)
            CurrentlyEditing = value
        End Set
    End Property
    ' DrawClippingPlanes: its reference is the objects being edited.
    Public Property ReferenceObjects As List(Of String)
        Get
            Return ObjectsBeingEdited
        End Get
        Set(value As List(Of String))
            ObjectsBeingEdited = value
        End Set
    End Property
    ' AddThongSlot: the attributes of the last's object it adds.
    Public Property Attributes As Object
        Get
            Return LastAttributes
        End Get
        Set(value As Object)
            LastAttributes = value
        End Set
    End Property
    ' Morph: NewMorph's Parameter1-18 and Value1-18 are the morph block in declaration order
    ' (its 17 numbers, then MorphLast); a running operation and an open morph are the editing flag, as
    ' the twin NewMorphScriptable and ChangeComponentParameterization read it (SingletonHolder477).
    Friend ReadOnly Property IsRunning As Boolean
        Get
            Return CurrentlyEditing
        End Get
    End Property
    Friend Property Parameter1 As Integer
        Get
            Return P2PItterations
        End Get
        Set(value As Integer)
            P2PItterations = value
        End Set
    End Property
    Friend Property Parameter2 As Integer
        Get
            Return M2MItterations
        End Get
        Set(value As Integer)
            M2MItterations = value
        End Set
    End Property
    Friend Property Parameter3 As Double
        Get
            Return MorphMeshMinEdgeLength
        End Get
        Set(value As Double)
            MorphMeshMinEdgeLength = value
        End Set
    End Property
    Friend Property Parameter4 As Integer
        Get
            Return P2PCagePointsX
        End Get
        Set(value As Integer)
            P2PCagePointsX = value
        End Set
    End Property
    Friend Property Parameter5 As Integer
        Get
            Return P2PCagePointsY
        End Get
        Set(value As Integer)
            P2PCagePointsY = value
        End Set
    End Property
    Friend Property Parameter6 As Integer
        Get
            Return P2PCagePointsZ
        End Get
        Set(value As Integer)
            P2PCagePointsZ = value
        End Set
    End Property
    Friend Property Parameter7 As Integer
        Get
            Return M2MCagePointsX
        End Get
        Set(value As Integer)
            M2MCagePointsX = value
        End Set
    End Property
    Friend Property Parameter8 As Integer
        Get
            Return M2MCagePointsY
        End Get
        Set(value As Integer)
            M2MCagePointsY = value
        End Set
    End Property
    Friend Property Parameter9 As Integer
        Get
            Return M2MCagePointsZ
        End Get
        Set(value As Integer)
            M2MCagePointsZ = value
        End Set
    End Property
    Friend Property Parameter10 As Integer
        Get
            Return SecondP2PItterations
        End Get
        Set(value As Integer)
            SecondP2PItterations = value
        End Set
    End Property
    Friend Property Parameter11 As Integer
        Get
            Return SecondM2MItterations
        End Get
        Set(value As Integer)
            SecondM2MItterations = value
        End Set
    End Property
    Friend Property Parameter12 As Integer
        Get
            Return SecondP2PCagePointsX
        End Get
        Set(value As Integer)
            SecondP2PCagePointsX = value
        End Set
    End Property
    Friend Property Parameter13 As Integer
        Get
            Return SecondP2PCagePointsY
        End Get
        Set(value As Integer)
            SecondP2PCagePointsY = value
        End Set
    End Property
    Friend Property Parameter14 As Integer
        Get
            Return SecondP2PCagePointsZ
        End Get
        Set(value As Integer)
            SecondP2PCagePointsZ = value
        End Set
    End Property
    Friend Property Parameter15 As Integer
        Get
            Return SecondM2MCagePointsX
        End Get
        Set(value As Integer)
            SecondM2MCagePointsX = value
        End Set
    End Property
    Friend Property Parameter16 As Integer
        Get
            Return SecondM2MCagePointsY
        End Get
        Set(value As Integer)
            SecondM2MCagePointsY = value
        End Set
    End Property
    Friend Property Parameter17 As Integer
        Get
            Return SecondM2MCagePointsZ
        End Get
        Set(value As Integer)
            SecondM2MCagePointsZ = value
        End Set
    End Property
    Friend Property Parameter18 As Boolean
        Get
            Return MorphLast
        End Get
        Set(value As Boolean)
            MorphLast = value
        End Set
    End Property
    Friend ReadOnly Property Value1 As Integer
        Get
            Return P2PItterations
        End Get
    End Property
    Friend ReadOnly Property Value2 As Integer
        Get
            Return M2MItterations
        End Get
    End Property
    Friend ReadOnly Property Value3 As Double
        Get
            Return MorphMeshMinEdgeLength
        End Get
    End Property
    Friend ReadOnly Property Value4 As Integer
        Get
            Return P2PCagePointsX
        End Get
    End Property
    Friend ReadOnly Property Value5 As Integer
        Get
            Return P2PCagePointsY
        End Get
    End Property
    Friend ReadOnly Property Value6 As Integer
        Get
            Return P2PCagePointsZ
        End Get
    End Property
    Friend ReadOnly Property Value7 As Integer
        Get
            Return M2MCagePointsX
        End Get
    End Property
    Friend ReadOnly Property Value8 As Integer
        Get
            Return M2MCagePointsY
        End Get
    End Property
    Friend ReadOnly Property Value9 As Integer
        Get
            Return M2MCagePointsZ
        End Get
    End Property
    Friend ReadOnly Property Value10 As Integer
        Get
            Return SecondP2PItterations
        End Get
    End Property
    Friend ReadOnly Property Value11 As Integer
        Get
            Return SecondM2MItterations
        End Get
    End Property
    Friend ReadOnly Property Value12 As Integer
        Get
            Return SecondP2PCagePointsX
        End Get
    End Property
    Friend ReadOnly Property Value13 As Integer
        Get
            Return SecondP2PCagePointsY
        End Get
    End Property
    Friend ReadOnly Property Value14 As Integer
        Get
            Return SecondP2PCagePointsZ
        End Get
    End Property
    Friend ReadOnly Property Value15 As Integer
        Get
            Return SecondM2MCagePointsX
        End Get
    End Property
    Friend ReadOnly Property Value16 As Integer
        Get
            Return SecondM2MCagePointsY
        End Get
    End Property
    Friend ReadOnly Property Value17 As Integer
        Get
            Return SecondM2MCagePointsZ
        End Get
    End Property
    Friend ReadOnly Property Value18 As Boolean
        Get
            Return MorphLast
        End Get
    End Property
    ' Feet: the foot's side and posture choices, the 2D foot's placing gaps, and the
    ' panel controls the foot steps switch off while they run (the panel itself, and its preview box).
    Public Property IsLeft As Boolean
    Public Property Offset As Double
    Public Property Clearance As Double
    Friend ReadOnly Property FootPanel As System.Windows.Forms.Control
        Get
            Return BrariRex.BrariRexPlugIn.Instance.m_UserControl
        End Get
    End Property
    Friend ReadOnly Property Preview As System.Windows.Forms.Control
        Get
            Return BrariRex.BrariRexPlugIn.Instance.m_UserControl.chkPreviewFlag
        End Get
    End Property
    ' Orthotics: as the gaze and flatten commands (CommandEvents) name them.
    Public Function CloseDocument() As Boolean
        Return CurrentlyEditing
    End Function
    Public Function SettingsAttributes() As Object
        Return LastAttributes
    End Function
    Public Function SettingsBottomAttribute() As Object
        Return SupportAttributes
    End Function
    Public Function SettingsInsertAttributes() As Object
        Return InsertAttributes
    End Function
    Public Property IsUpdating As Boolean
    Public Property ManualMode As Boolean
    Public Property ExportEnabled As Boolean
    Public Property LayoutRotation As Double
    ' Feet: the 2D foot import's choices (Foot.Import2DFootModel) and the 3D foot's (Foot.Measure3DFoot).
    Public Property CalibrateScale As Boolean
    Public Property MirrorPoints As Boolean
    Public Property ApplyCorrection As Boolean
    Public Property CurveAttributes As Object
    ''' <summary>The layer the scan is put on.</summary>
    Friend ReadOnly Property ScanLayer As Object
        Get
            Return LayerFootSurfaces
        End Get
    End Property
    ' The panel controls the 2D foot import reads and switches off while it runs.
    Friend ReadOnly Property ScanLayerName As System.Windows.Forms.Control
        Get
            Return BrariRex.BrariRexPlugIn.Instance.m_UserControl.ValueBox28
        End Get
    End Property
    Friend ReadOnly Property CurveSelector As System.Windows.Forms.CheckBox
        Get
            Return BrariRex.BrariRexPlugIn.Instance.m_UserControl.cbLayerLastFavorites
        End Get
    End Property
    Friend ReadOnly Property GroupSelector As System.Windows.Forms.CheckBox
        Get
            Return BrariRex.BrariRexPlugIn.Instance.m_UserControl.cbLayerInsert_Favorites
        End Get
    End Property
    Friend ReadOnly Property LayerSelector As System.Windows.Forms.CheckBox
        Get
            Return BrariRex.BrariRexPlugIn.Instance.m_UserControl.cbLayerFullLast1_Favorites
        End Get
    End Property
    ' Print preparation: the print sheet's offset and tone curve choices
    Public Property UseOffset As Boolean
    Public Property OffsetValue As Double
    Public Property ToneCurveManualActive As Boolean
    Public Property ToneCurveManualNotActive As Boolean
    ' Feet: the import form's choices and state, and the foot layers it shows.
    Public Property UseCustomLength As Boolean
    Public Property IncludeFoot As Boolean
    Public Property UseFirstDetail As Boolean
    Public Property UseSecondDetail As Boolean
    Public Property UseThickness As Boolean
    Public Property UseWidth As Boolean
    Public Property UseAngles As Boolean
    Public Property UseSole As Boolean
    Public Property UseArch As Boolean
    Public Property UseCustomHeight As Boolean
    Public Property CustomLength As Double
    Public Property CustomHeight As Double
    Public Property GeneralMode As Double
    Public Property GeneralValue As Double
    Public Property HeaderMode As Double
    Public Property ImportMode As String
    Public Property Status As SettingsStatus
    Public Property History As New List(Of String)
    Friend Property UseScale As Boolean
        Get
            Return FootModelScale
        End Get
        Set(value As Boolean)
            FootModelScale = value
        End Set
    End Property
    Friend Property ScaleValue As Double
        Get
            Return FootModelScaleAmountToScaleBy
        End Get
        Set(value As Double)
            FootModelScaleAmountToScaleBy = value
        End Set
    End Property
    Friend Property IsFootLoaded As Boolean
        Get
            Return IsFootInSession
        End Get
        Set(value As Boolean)
            IsFootInSession = value
        End Set
    End Property
    Friend ReadOnly Property FootLayer As Layer
        Get
            Return LayerFoot
        End Get
    End Property
    Friend ReadOnly Property CurveLayer As Layer
        Get
            Return LayerFootCurves
        End Get
    End Property
    Friend ReadOnly Property PointLayer As Layer
        Get
            Return LayerFootSurfaces
        End Get
    End Property
    ' Feet: the foot import command's state (ImportFoot): the inside-foot last, the points
    ' file read, the spats and ball choices, and the heel shown.
    Public Property InsideFootLast As Boolean
    Public Property PointsFile As New FootPointsFile()
    Public Property Spats As String
    Public Property BallOption As Boolean
    Public Property ShowHeel As Boolean
    ' The options Last.DocumentObjects's saving, dimension import and layer settings read.
    Public Property ShowMainDimensions As Boolean
    Public Property ShowExtraDimensions As Boolean
    Public Property UseAlternateProfile As Boolean
    Public Property SaveConstructionCurves As Boolean
    Public Property SelectedLayers As New List(Of String)
    Public Property MergeLayers As Boolean
    Public Property LockLayers As Boolean
    ' CreateMetPad: the met pad's edit is refused while the document is being edited;
    ' its attributes are the insert's, as AddMetpad takes them.
    Public Function CreateAttributes() As Object
        Return InsertAttributes
    End Function
    ' VacuumForm: its choices (measure, trim the insert, fit the bottom), the attributes
    ' of the vacuum object and the form, and the surface loft in progress.
    Public Property VacuumMeasure As Boolean
    Public Property VacuumTrimInsert As Boolean
    Public Property VacuumFitBottom As Boolean
    Public Property VacuumAttributes As Object
    Public Property FormAttributes As Object
    Public Property SurfaceLoftActive As Boolean
    ' The build buttons: the choices and attributes the insert's morphed-curve add steps
    ' (Insert.AddMorphedCurves.vb) read; Plane is the plane being edited, which they set before adding.
    Public Property Plane As Plane
        Get
            Return PlaneBeingEdited
        End Get
        Set(value As Plane)
            PlaneBeingEdited = value
        End Set
    End Property
    Public Property ImportBackCurve As Boolean
    Public Property ImportSurfaces As Boolean
    Public Property ImportSides As Boolean
    Public Property ImportProjections As Boolean
    Public Property BackCurveAttributes As ObjectAttributes
    Public Property EdgeAttributes As ObjectAttributes
    Public Property MiddleAttributes As ObjectAttributes
    Public Property SurfaceAttributes As ObjectAttributes
    ' The attribute sets of the sketch's layers that Last.BakeGeometry (Last.BakeGeometry.vb) adds its curves with.
    Public Property Ec As ObjectAttributes
    Public Property Ed As ObjectAttributes
    Public Property Ee As ObjectAttributes
    Public Property Ef As ObjectAttributes
    Public Property Eg As ObjectAttributes
    Public Property Eh As ObjectAttributes
    Public Property Ei As ObjectAttributes
    Public Property Ej As ObjectAttributes
    Public Property Ep As ObjectAttributes
    Public Property ic As ObjectAttributes
    Public Property id As ObjectAttributes
    Public Property ie As ObjectAttributes
    Public Property ig As ObjectAttributes
    Public Property ij As ObjectAttributes
    Public Property index3d As ObjectAttributes
    Public Property index3df As ObjectAttributes
    Public Property index3dh As ObjectAttributes
    Public Property index3e As ObjectAttributes
    Public Property index3f As ObjectAttributes
    Public Property index3g As ObjectAttributes
    Public Property index3h As ObjectAttributes
    Public Property re As ObjectAttributes
    ' The switches Last.ApplyLinearDimensions.vb's dimension read-backs test, and the way it asks for the
    ' settings of a document (those of the active design, as RhinoDoc.GetDocumentSettings gives).
    Public Property MorRepeat As Boolean
    Public Property ArchRepeat As Boolean
    Public Property GeometryHighlight As Boolean
    Public Property ShowExtraRadius As Boolean
    Public Property ShowArcRadius As Boolean
    Public Shared Function GetDocumentSettings(doc As RhinoDoc) As DocumentSettings
        Return doc.GetDocumentSettings()
    End Function
End Class
