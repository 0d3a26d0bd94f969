' Members of Foot that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Foot
    ' Main form: the calf and knee girths the panel shows beside the foot's other girths.
    Public Property CalfGirth As Double
    Public Property KneeGirth As Double
    ' Feet: the 2D foot's landmarks and measures (Foot.Import2DFootModel, Foot.Measure2DFoot).
    Public Property FootLength As Double
    Public Property MedialBallWidth As Double
    Public Property LateralBallWidth As Double
    Public Property BallLength As Double
    Public Property BallAngle As Double
    Public Property Direction As Double
    Public Property BallCenter As Point3d
    Public Property BallCenterStart As Point3d
    Public Property BallCenterX As Double
    Public Property BallCenterId As Guid
    Public Property InstepLength As Double
    Public Property InstepStart As Point3d
    Public Property InstepStartOriginal As Point3d
    Public Property InstepEnd As Point3d
    Public Property InstepEndOriginal As Point3d
    Public Property ReferenceLength As Double
    Public Property ReferenceLengthA As Double
    Public Property ReferenceLengthB As Double
    Public Property ReferenceLengthC As Double
    Public Property ReferencePoint As Point3d
    Public Property ReferencePointId As Guid
    Public Property MeasureA As Double
    Public Property MeasureB As Double
    Public Property MeasureMean As Double
    Public Property OffsetA As Double
    Public Property OffsetB As Double
    Public Property OffsetC As Double
    Public Property ShiftA As Double
    Public Property ShiftB As Double
    Public Property ShiftC As Double
    Public Property ShiftD As Double
    Public Property ShiftLimit As Double
    ' The ball's medial and lateral points that Measure2DFoot measures are the ones the 2D import
    ' picks (Foot.Import2DFootModel), as Adjust2DFootPosture restores them from the import's Original copies.
    Public Property MedialBallPoint As Point3d
        Get
            Return MedialPoint
        End Get
        Set(value As Point3d)
            MedialPoint = value
        End Set
    End Property
    Public Property MedialBallPointId As Guid
    Public Property LateralBallPoint As Point3d
        Get
            Return LateralPoint
        End Get
        Set(value As Point3d)
            LateralPoint = value
        End Set
    End Property
    Public Property LateralBallPointId As Guid
    Public Property ArchPoint As Point3d
    Public Property ArchPointOriginal As Point3d
    Public Property ArchEndPoint As Point3d
    Public Property ArchEndPointOriginal As Point3d
    Public Property HeelPoint As Point3d
    Public Property HeelPointId As Guid
    Public Property ToePoint As Point3d
    Public Property ToePointId As Guid
    Public Property AnklePoint As Point3d
    Public Property AnklePointOriginal As Point3d
    Public Property FootObjectId As Guid
    Public Property ActiveFootId As Guid
    Public Property OriginalFootId As Guid
    Public Property FootGeometry As GeometryBase
    ''' <summary>
    ''' The numbers written into the script commands of the posture steps: the command line reads
    ''' a point as a dot decimal, whatever the user's regional settings.
    ''' </summary>
    Public Property NumberFormat As System.Globalization.NumberFormatInfo = System.Globalization.NumberFormatInfo.InvariantInfo

    ' Feet: the 3D foot's mesh, reference points and posture targets (Foot.Adjust3DFootPosture).
    Public Property FootRedMesh As Mesh
    Public Property FootRedMeshID As Guid
    Public Property Ankle0 As Point3d
    Public Property Ankle0Saved As Point3d
    Public Property Heel As Point3d
    Public Property HeelSaved As Point3d
    Public Property CenterLinePoint0 As Point3d
    Public Property CenterLinePoint0Saved As Point3d
    Public Property CenterLinePoint1 As Point3d
    Public Property CenterLinePoint1Saved As Point3d
    Public Property SevenPoint0 As Point3d
    Public Property SevenPoint0Saved As Point3d
    Public Property SevenPoint1 As Point3d
    Public Property SevenPoint1Saved As Point3d
    Public Property SevenPoint2 As Point3d
    Public Property SevenPoint2Saved As Point3d
    Public Property ForefootPoint As Point3d
    Public Property LateralForefootPoint As Point3d
    Public Property RearBottomPoint As Point3d
    Public Property HeelBottomPoint As Point3d
    Public Property HeelCenterPoint As Point3d
    Public Property MedialPoint As Point3d
    Public Property LateralPoint As Point3d
    Public Property ForefootTargetHeight As Double
    Public Property LateralTargetHeight As Double
    Public Property ForefootLength As Double
    Public Property DistanceButtomPointToGround As Double
    Public Property ForefootRotation As Double

    ''' <summary>
    ''' Puts the centre-line points and the three seventh points in heel-to-toe order (rising X), so
    ''' index 0 is the rearmost, as the posture step's rotation axes and cut planes take them.
    ''' </summary>
    Public Sub SortCenterlinePoints()
        If CenterLinePoint1.X < CenterLinePoint0.X Then
            Dim rearmost As Point3d = CenterLinePoint1
            CenterLinePoint1 = CenterLinePoint0
            CenterLinePoint0 = rearmost
        End If
        Dim sevenPoints As Point3d() = {SevenPoint0, SevenPoint1, SevenPoint2}
        Array.Sort(sevenPoints, Function(a, b) a.X.CompareTo(b.X))
        SevenPoint0 = sevenPoints(0)
        SevenPoint1 = sevenPoints(1)
        SevenPoint2 = sevenPoints(2)
    End Sub

    ' Feet: the 2D foot's picked landmarks and their placed copies (Foot.Import2DFootModel).
    Public Property ScanId As Guid
    Public Property ScanCopyId As Guid
    Public Property MedialPointId As Guid
    Public Property LateralPointId As Guid
    Public Property AxisPointId As Guid
    Public Property AxisPoint As Point3d
    Public Property InstepPoint As Point3d
    Public Property BallPoint As Point3d
    Public Property ToeOffStartPoint As Point3d
    Public Property ToeOffEndPoint As Point3d
    Public Property OriginalMedialPoint As Point3d
    Public Property OriginalLateralPoint As Point3d
    Public Property OriginalInstepPoint As Point3d
    Public Property OriginalHeelPoint As Point3d
    Public Property OriginalBallPoint As Point3d
    Public Property OriginalToeOffStartPoint As Point3d
    Public Property OriginalToeOffEndPoint As Point3d
    Public Property OriginalToePoint As Point3d
    Public Property OriginalAxisPoint As Point3d
    Public Property ToeOffAngle As Double

    ''' <summary>
    ''' Sets up the import's control parameters: the script commands' number format, and the
    ''' optional axis pick cleared to the origin, which the import reads as "not picked" and derives
    ''' from the medial and lateral points.
    ''' </summary>
    Public Sub ControlParameters()
        NumberFormat = System.Globalization.NumberFormatInfo.InvariantInfo
        AxisPoint = Point3d.Origin
    End Sub

    ' Feet: the 3D foot's podology mesh, landmarks and measures (Foot.Import3DFootModel, Foot.Measure3DFoot).
    Public Property PodologyMesh As Mesh
    Public Property CBPoint As Point3d
    Public Property BMPPoint As Point3d
    Public Property MF1Point As Point3d
    Public Property MF5Point As Point3d
    Public Property MFC1Point As Point3d
    Public Property MFC5Point As Point3d
    Public Property HCRLPoint As Point3d
    Public Property HCRBPoint As Point3d
    Public Property FIP2Point As Point3d
    Public Property HeelWidthCenter As Point3d
    Public Property BallAxisPoint As Point3d
    Public Property NodeFN1 As Point3d
    Public Property NodeFN3 As Point3d
    Public Property FLS As Double
    Public Property DeltaX As Double
    Public Property TraumaLength As Double
    Public Property Traum3DDistance As Double
    Public Property CBDistance As Double
    Public Property BMPDistance As Double
    Public Property AlphaAngle As Double
    Public Property BallAxisDistance As Double
    Public Property MidGirth As Double
    Public Property HorizontalGirth As Double
    ''' <summary>The foot's side as the girth planes read it: a foot that is not left is right.</summary>
    Friend ReadOnly Property IsRightFoot As Boolean
        Get
            Return Not IsLeft
        End Get
    End Property


    ' Feet: the import form's options on the foot, and its numbered measures, which are
    ' the foot's measures as the measurement form shows them.
    Public Property UseImperialUnits As Boolean
    Public Property HeaderAdjustment As Double
    Public Property NameAdjustment As Double
    Public Property CodeAdjustment As Double
    Public Property NoteAdjustment As Double
    Public Property Parameter1 As Double
    Public Property Parameter2 As Double
    Public Property Parameter3 As Double
    Public Property Parameter4 As Double
    Friend Property MeshId As Guid
        Get
            Return FootID
        End Get
        Set(value As Guid)
            FootID = value
        End Set
    End Property

    ''' <summary>Imports a foot image or drawing as the 2D foot (Import2DFootModel).</summary>
    Friend Function ImportFile(doc As RhinoDoc, fileName As String) As Boolean
        Return Import2DFootModel(doc, fileName)
    End Function

    ''' <summary>
    ''' Takes the imported 2D foot into the model: it becomes the 2D foot (with replaceFoot the one
    ''' before is deleted), it is measured, and with alignFoot it is placed against the last.
    ''' </summary>
    Friend Function LoadIntoDocument(doc As RhinoDoc, alignFoot As Boolean, replaceFoot As Boolean) As Boolean
        If replaceFoot AndAlso Foot2DID <> Guid.Empty AndAlso Foot2DID <> ScanId Then doc.Objects.Delete(Foot2DID, True)
        Foot2DID = ScanId
        FootObjectId = ScanId
        OriginalFootId = ScanCopyId
        If Not Measure2DFoot(doc) Then Return False
        If alignFoot Then Position2DFoot(doc)
        Return True
    End Function

    ''' <summary>Imports a foot scan as the 3D foot (Import3DFootModel).</summary>
    Friend Function ImportScanFile(doc As RhinoDoc, fileName As String) As Boolean
        Return Import3DFootModel(doc, fileName)
    End Function

    ''' <summary>Orients the imported scan heel to toe and measures it, girths included.</summary>
    Friend Function LoadScanIntoDocument(doc As RhinoDoc) As Boolean
        Orient3DFoot()
        Return Measure3DFoot(doc, True, False)
    End Function
    ' CreateMetPad: the pad's scale, the foot's length, as AddMetpad scales its pad.
    Public Function AkSpacing() As Double
        Return Length
    End Function
    ' VacuumForm: the foot's mesh the vacuum form drops onto (FootMesh).
    Public Property Mesh As Rhino.Geometry.Mesh
        Get
            Return FootMesh
        End Get
        Set(value As Rhino.Geometry.Mesh)
            FootMesh = value
        End Set
    End Property
End Class
