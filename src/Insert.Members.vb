' Members of Insert that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Insert
    ' Orthotics
    Public Property SolidFoot As Brep
    Public Property SolePlateInsole As Brep
    ' The insole's thickness: the insert's shell.
    Public Property Thickness As Double
        Get
            Return ShellThickness
        End Get
        Set(value As Double)
            ShellThickness = value
        End Set
    End Property
    ' The orthotic feature's size, place and display (AdjustOrthoticFeature), and its channel.
    Public Property InsertWidth As Double
    Public Property InsertLength As Double
    Public Property InsertHeight As Double
    Public Property InsertXDistance As Double
    Public Property InsertZDistance As Double
    Public Property InsertVisible As Boolean
    Public Property ChannelVisible As Boolean
    Public Property LeftFormFactor As Double
    Public Property RightFormFactor As Double
    Public Property ChannelDepth As Double
    Public Property ChannelWidth As Double
    ' The arch's segments (AdjustOrthoticArchHeightAndLength): segment 1 has one length and angle, segments 2 to 8 a
    ' length and angle on each side (A, B) and an offset.
    Public Property Segment1Length As Double
    Public Property Segment1Angle As Double
    Public Property Segment2LengthA As Double
    Public Property Segment2LengthB As Double
    Public Property Segment2AngleA As Double
    Public Property Segment2AngleB As Double
    Public Property Segment2Offset As Double
    Public Property Segment3LengthA As Double
    Public Property Segment3LengthB As Double
    Public Property Segment3AngleA As Double
    Public Property Segment3AngleB As Double
    Public Property Segment3Offset As Double
    Public Property Segment4LengthA As Double
    Public Property Segment4LengthB As Double
    Public Property Segment4AngleA As Double
    Public Property Segment4AngleB As Double
    Public Property Segment4Offset As Double
    Public Property Segment5LengthA As Double
    Public Property Segment5LengthB As Double
    Public Property Segment5AngleA As Double
    Public Property Segment5AngleB As Double
    Public Property Segment5Offset As Double
    Public Property Segment6LengthA As Double
    Public Property Segment6LengthB As Double
    Public Property Segment6AngleA As Double
    Public Property Segment6AngleB As Double
    Public Property Segment6Offset As Double
    Public Property Segment7LengthA As Double
    Public Property Segment7LengthB As Double
    Public Property Segment7AngleA As Double
    Public Property Segment7AngleB As Double
    Public Property Segment7Offset As Double
    Public Property Segment8LengthA As Double
    Public Property Segment8LengthB As Double
    Public Property Segment8AngleA As Double
    Public Property Segment8AngleB As Double
    Public Property Segment8Offset As Double
    Public Function InsertBrep() As Brep
        Return InsertBody
    End Function
    ' Print preparation: the insert's print sheet values that no file declares
    Public Property IsCustom As Boolean
    Public Property NotFixedDotSize As Boolean
    Public Property FixedDotSize As Boolean
    Public Property PrintHalfTonePattern As Boolean
    Public Property PrintHalfTonePatternNotChecked As Boolean
    Public Property PreviewWithFlash As Boolean
    Public Property InvertDriverSave As Boolean
    Public Property PrinterXSim As Boolean
    Public Property XLineHeight As Boolean
    Public Property SavePSharp As Boolean
    Public Property PrintExternal As Boolean
    Public Property PrintSharpness As String
    Public Property BrightMax As String
    Public Property Length As Double
    Public Property Width As Double
    Public Property HeelHeight As Double
    Public Property ToeSpring As Double
    Public Property ArchHeight As Double
    Public Property HeelCup As Double
    Public Property Margin As Double
    Public Property SaveKeepZ As Double
    Public Property TextUnderlineOffset As Double
    Public Property UnclosedLine As Double
    Public Property ContourParameterExport2 As Double
    Public Property ContourParameterExport3 As Double
    Public Property ContourParameterExport4 As Double
    Public Property SketchMode As Double
    Public Property ClosedLine1 As Double
    Public Property ZCutOut As Double
    Public Property ZCutIn As Double
    Public Property ZCutOff As Double
    Public Property FSD As Double
    Public Property FillSpeed As Double
    ' MaterialThicknesses saves its box 43 here
    Public Property Thickness43 As Double
    ' The document the options dialog binds the insert to before it rebuilds the last's shapes (not stored with the insert)
    <NonSerialized> Private _doc As RhinoDoc
    Public Property Doc As RhinoDoc
        Get
            Return _doc
        End Get
        Set(value As RhinoDoc)
            _doc = value
        End Set
    End Property
    ' The orthotic's build (MakeOrthotic): whether there is a scan, the foot's scan object whose id
    ' the import (Foot.Import3DFootModel) and the document read keep, as the insert's scan sections
    ' are cut from the plug-in's foot (AddSlicedMeshes).
    Friend ReadOnly Property HasScan As Boolean
        Get
            Dim foot As Foot = BrariRex.BrariRexPlugIn.Instance.ForefootActive
            Return foot IsNot Nothing AndAlso foot.FootID <> Guid.Empty
        End Get
    End Property
    ' Feet: the part's document objects as the edit-curve command draws, highlights,
    ' selects, shows and hides them (PartDocumentObjects).
    Friend Sub Draw(doc As RhinoDoc)
        PartDocumentObjects.Draw(Me, doc)
    End Sub
    Friend Sub Highlight(doc As RhinoDoc)
        PartDocumentObjects.Highlight(Me, doc)
    End Sub
    Friend Sub SelectObjects(doc As RhinoDoc, addToSelection As Boolean)
        PartDocumentObjects.SelectObjects(Me, doc, addToSelection)
    End Sub
    Friend Sub SetObjectsVisible(doc As RhinoDoc, visible As Boolean)
        PartDocumentObjects.SetVisible(PartDocumentObjects.DocumentObjects(Me, doc), doc, visible)
    End Sub
    ' The insert's outline: its curve objects.
    Friend Sub SetOutlineVisible(doc As RhinoDoc, visible As Boolean)
        PartDocumentObjects.SetVisible(PartDocumentObjects.DocumentObjects(Me, doc).Where(Function(o) TypeOf o.Geometry Is Rhino.Geometry.Curve), doc, visible)
    End Sub
    ' New build
    ''' <summary>
    ''' Brings back the insert's values from the copy the plug-in keeps (InsertActiveBackup, cloned when
    ''' a new build starts) unless keepCurrent: RunBrariRexBuild reloads the stored data of a part it
    ''' rebuilds when the caller does not keep the values.
    ''' </summary>
    Friend Sub LoadStoredData(keepCurrent As Boolean)
        If Not keepCurrent Then Create(BrariRex.BrariRexPlugIn.Instance.InsertActiveBackup)
    End Sub
    ' Commands that change the last
    ' ChangeInsertStyle: its two insert options are ChangeInsertParameterization's first two.
    Public Property StyleOption1 As Boolean
        Get
            Return IncludeInsert
        End Get
        Set(value As Boolean)
            IncludeInsert = value
        End Set
    End Property
    Public Property StyleOption2 As Boolean
        Get
            Return ArchHeightAsRatioOfArchLength
        End Get
        Set(value As Boolean)
            ArchHeightAsRatioOfArchLength = value
        End Set
    End Property

    ' GradeFootwearForm: the insole is the insert; its brep the insert's body.
    Public Property Brep As Brep
        Get
            Return InsertBody
        End Get
        Set(value As Brep)
            InsertBody = value
        End Set
    End Property
    ' Morph: AdjustFootbedDepth's insert, valid while included.
    Friend ReadOnly Property IsValid As Boolean
        Get
            Return IncludeInsert
        End Get
    End Property
    ' Feet: what lies under the 3D foot when it is placed on the insert (Foot.Adjust3DFootPosture): the
    ' insert, while it is included ("With no insert, it is heel height").
    Friend ReadOnly Property Enabled As Boolean
        Get
            Return IncludeInsert
        End Get
    End Property
    Public Property ShellCurve As Curve
    ' The design curves (Insert.DesignCurves): the base point and its offset along the guide curve, the end
    ' heights of the heel and toe points, the top outline, and the two optional markers.
    Public Property BasePoint As Point3d
    Public Property CenterOffset As Double
    Public Property StartHeight As Double
    Public Property EndHeight As Double
    Public Property TopOutline As NurbsCurve
    Public Property IncludeFirstMarker As Boolean
    Public Property FirstMarkerLongSide As Double
    Public Property FirstMarkerShiftX As Double
    Public Property FirstMarkerShiftY As Double
    Public Property FirstMarkerShortSide As Double
    Public Property FirstMarkerCenter As Point3d
    Public Property FirstMarkerCurve As NurbsCurve
    Public Property IncludeSecondMarker As Boolean
    Public Property SecondMarkerShiftX As Double
    Public Property SecondMarkerShiftY As Double
    Public Property SecondMarkerPoint As Point3d
    Public Property SecondMarkerBackCurve As NurbsCurve
    Public Property SecondMarkerFrontCurve As NurbsCurve
    Public Property SecondMarkerLine As NurbsCurve
    ' The cross sections (Insert.DesignCrossSectionCurve): the medial coordinate plane and the level its side curves
    ' are offset by.
    Public Property RFCoordinatePlane As Plane
    Public Property Level As Double
    ' The outline curves the orthotic's twist moves (TwistOrthotic), and its toe and lift-top offsets.
    Public Property HalluxVertical As NurbsCurve
    Public Property LatArchNoTop As NurbsCurve
    Public Property PtHeel As NurbsCurve
    Public Property LatHeelNoTop As NurbsCurve
    Public Property MedialSutureLine As NurbsCurve
    Public Property MedRay As NurbsCurve
    Public Property HallPt2 As NurbsCurve
    Public Property PtM5 As NurbsCurve
    Public Property HallMid As NurbsCurve
    Public Property PtDipArch As NurbsCurve
    Public Property Ltnarch As NurbsCurve
    Public Property LateralCurve As NurbsCurve
    Public Property TrimToeSpline As NurbsCurve
    ' The toe strain: the trimmed toe spline offset on the world XY plane by the front edge's bevel
    ' distance, at the document's tolerance; the first offset replaces it.
    Public Sub OffsetToeStrain(doc As RhinoDoc)
        If TrimToeSpline Is Nothing Then Return
        Dim offsets As Curve() = TrimToeSpline.Offset(Plane.WorldXY, FrontEdgeBevelDistance, doc.ModelAbsoluteTolerance, CurveOffsetCornerStyle.Sharp)
        If offsets IsNot Nothing AndAlso offsets.Length > 0 Then TrimToeSpline = offsets(0).ToNurbsCurve()
    End Sub
    ' The lift top removed: the top edge lowered by the top cover's thickness.
    Public Sub OffsetLiftTop(doc As RhinoDoc)
        If TopEdge Is Nothing Then Return
        TopEdge.Translate(0, 0, -TopCoverThickness)
    End Sub
    ' CreateMetPad: the pad sits on the insert's top (as AddMetpad projects its pad onto
    ' it); the pad the script makes, the prepared pad and its document object, and the two checks
    ' that stay pending until they pass.
    Public Property SoleBrep As Brep
        Get
            Return InsertTop
        End Get
        Set(value As Brep)
            InsertTop = value
        End Set
    End Property
    Public Property MetPadBrep As Brep
    Public Property MetPadResultBrep As Brep
    Public Property MetPadObjectId As Guid
    Public Property IfContactCheckPending As Boolean
    Public Property IfOverlapCheckPending As Boolean

    ''' <summary>The prepared pad is a copy of the pad the script made, with its planar holes capped when asked.</summary>
    Public Sub PrepareMetPad(doc As RhinoDoc, capHoles As Boolean)
        If MetPadBrep Is Nothing Then
            MetPadResultBrep = Nothing
            Return
        End If
        Dim pad As Brep = MetPadBrep.DuplicateBrep()
        If capHoles Then
            Dim capped As Brep = pad.CapPlanarHoles(doc.ModelAbsoluteTolerance)
            If capped IsNot Nothing Then pad = capped
        End If
        MetPadResultBrep = pad
    End Sub

    ''' <summary>The pad (as the script made it, or as prepared) shares no volume with the sole.</summary>
    Public Function IsOverlapFree(doc As RhinoDoc, asMade As Boolean) As Boolean
        Dim pad As Brep = If(asMade, MetPadBrep, MetPadResultBrep)
        If pad Is Nothing OrElse SoleBrep Is Nothing Then Return False
        Dim common As Brep() = Brep.CreateBooleanIntersection(pad, SoleBrep, doc.ModelAbsoluteTolerance)
        Return common Is Nothing OrElse common.Length = 0
    End Function

    ''' <summary>The pad touches the sole: their boxes meet within the document's tolerance.</summary>
    Public Function IsContactingSole(doc As RhinoDoc) As Boolean
        Dim pad As Brep = If(MetPadResultBrep, MetPadBrep)
        If pad Is Nothing OrElse SoleBrep Is Nothing Then Return False
        Dim padBox As BoundingBox = pad.GetBoundingBox(True)
        padBox.Inflate(doc.ModelAbsoluteTolerance)
        Dim soleBox As BoundingBox = SoleBrep.GetBoundingBox(True)
        Return padBox.Min.X <= soleBox.Max.X AndAlso soleBox.Min.X <= padBox.Max.X AndAlso
               padBox.Min.Y <= soleBox.Max.Y AndAlso soleBox.Min.Y <= padBox.Max.Y AndAlso
               padBox.Min.Z <= soleBox.Max.Z AndAlso soleBox.Min.Z <= padBox.Max.Z
    End Function
    ' The scan's sections (Insert.PlaceObjects): the lowest outline of the foot scan, the scan cut by the
    ' base and side planes, and the last cut by the side planes.
    Public Property ScanOutline As Curve
    Public Property ScanSectionHProfile As Curve
    Public Property ScanSectionHContact As Curve
    Public Property ScanSectionH As Curve
    Public Property ScanSectionA1 As Curve
    Public Property ScanSectionA2 As Curve
    Public Property ScanSectionA3 As Curve
    Public Property ScanSectionMl As Curve
    Public Property ScanSectionMm As Curve
    Public Property ScanSectionT As Curve
    Public Property LastSectionHContact As Curve
    Public Property LastSectionH As Curve
    Public Property LastSectionA1 As Curve
    Public Property LastSectionA2 As Curve
    Public Property LastSectionA3 As Curve
    Public Property LastSectionMl As Curve
    Public Property LastSectionMm As Curve
    Public Property LastSectionT As Curve
    ' The ring surfaces (Insert.DesignSurfaces): their curves, splines, breps, SubD, surface, sweep, bottom and
    ' side curves, and the flags and values that shape them.
    Public Property RingCurve1 As NurbsCurve
    Public Property RingCurve2 As NurbsCurve
    Public Property RingCurve3 As NurbsCurve
    Public Property RingCurve5 As NurbsCurve
    Public Property RingCurve6 As NurbsCurve
    Public Property RingCurve7 As NurbsCurve
    Public Property RingCurve8 As NurbsCurve
    Public Property RingCenterCurve As NurbsCurve
    Public Property RingElongateCurve As NurbsCurve
    Public Property RingSplineB As NurbsCurve
    Public Property RingSplineC As NurbsCurve
    Public Property RingSplineD As NurbsCurve
    Public Property ElongateCurve1 As Curve
    Public Property ElongateCurve2 As Curve
    Public Property ElongateCurve3 As Curve
    Public Property ElongateCurve4 As Curve
    Public Property RingBrep As Brep
    Public Property RingTrimBrep As Brep
    Public Property RingSubD As SubD
    Public Property RingSurface As Surface
    Public Property SweepResult As Brep()
    Public Property BottomCurveEnabled As Boolean
    Public Property BottomCurve As Curve
    Public Property BottomOffset As Double
    Public Property BottomPoint As Point3d
    Public Property ProfileOffsetA As Double
    Public Property ProfileOffsetB As Double
    Public Property SideCurve1 As Curve
    Public Property SideCurve2 As Curve
    Public Property SideCurve3 As Curve
    Public Property SideCurvesEnabled As Boolean
    Public Property SideCurveLift As Double
    Public Property SingleLevel As Boolean
    Public Property TubeRadius As Double
    ' The linear measurements and their multipliers (Insert.CalculateLinearMeasurements): the vault, the heel arch, the lap, the
    ' cusp and apex, the base, the slope, the joints, segment 1's two sides and the two factors.
    Public Property ApexHeight As Double
    Public Property ApexMult As Double
    Public Property BaseAngle As Double
    Public Property BaseAngleMult As Double
    Public Property BaseHeight As Double
    Public Property BaseHeightMult As Double
    Public Property BaseLength As Double
    Public Property BaseLengthMult As Double
    Public Property CuspMultX As Double
    Public Property CuspMultXe As Double
    Public Property CuspMultXi As Double
    Public Property CuspMultY As Double
    Public Property CuspMultYe As Double
    Public Property CuspMultYi As Double
    Public Property CuspMultZ As Double
    Public Property CuspMultZe As Double
    Public Property CuspMultZi As Double
    Public Property CuspX As Double
    Public Property CuspXe As Double
    Public Property CuspXi As Double
    Public Property CuspY As Double
    Public Property CuspYe As Double
    Public Property CuspYi As Double
    Public Property CuspZ As Double
    Public Property CuspZe As Double
    Public Property CuspZi As Double
    Public Property CustomFactor As Double
    Public Property CustomFactorMult As Double
    Public Property HaoMultH As Double
    Public Property HaoMultR As Double
    Public Property HaoMultX As Double
    Public Property HaoMultY As Double
    Public Property HaoMultZ As Double
    Public Property HaoSizeH As Double
    Public Property HaoSizeR As Double
    Public Property HaoSizeX As Double
    Public Property HaoSizeY As Double
    Public Property HaoSizeZ As Double
    Public Property IsSetToDeparture As Boolean
    Public Property Joint1Length As Double
    Public Property Joint1LengthMult As Double
    Public Property Joint2Length As Double
    Public Property Joint2LengthMult As Double
    Public Property Joint3Length As Double
    Public Property Joint3LengthMult As Double
    Public Property Joint4Length As Double
    Public Property Joint4LengthMult As Double
    Public Property Joint5Length As Double
    Public Property Joint5LengthMult As Double
    Public Property Joint6Length As Double
    Public Property Joint6LengthMult As Double
    Public Property SecondaryFactor As Double
    Public Property SecondaryFactorMult As Double
    Public Property Segment1AngleA As Double
    Public Property Segment1AngleAMult As Double
    Public Property Segment1AngleB As Double
    Public Property Segment1AngleBMult As Double
    Public Property Segment1LengthA As Double
    Public Property Segment1LengthAMult As Double
    Public Property Segment1LengthB As Double
    Public Property Segment1LengthBMult As Double
    Public Property Segment2AngleAMult As Double
    Public Property Segment2AngleBMult As Double
    Public Property Segment2LengthAMult As Double
    Public Property Segment2LengthBMult As Double
    Public Property Segment3AngleAMult As Double
    Public Property Segment3AngleBMult As Double
    Public Property Segment3LengthAMult As Double
    Public Property Segment3LengthBMult As Double
    Public Property Segment4AngleAMult As Double
    Public Property Segment4AngleBMult As Double
    Public Property Segment4LengthAMult As Double
    Public Property Segment4LengthBMult As Double
    Public Property Segment5AngleAMult As Double
    Public Property Segment5AngleBMult As Double
    Public Property Segment5LengthAMult As Double
    Public Property Segment5LengthBMult As Double
    Public Property Segment6AngleAMult As Double
    Public Property Segment6AngleBMult As Double
    Public Property Segment6LengthAMult As Double
    Public Property Segment6LengthBMult As Double
    Public Property Segment7AngleAMult As Double
    Public Property Segment7AngleBMult As Double
    Public Property Segment7LengthAMult As Double
    Public Property Segment7LengthBMult As Double
    Public Property Segment8AngleAMult As Double
    Public Property Segment8AngleBMult As Double
    Public Property Segment8LengthAMult As Double
    Public Property Segment8LengthBMult As Double
    Public Property Slope As Double
    Public Property SlopeMult As Double
    Public Property VaoMultR As Double
    Public Property VaoMultX As Double
    Public Property VaoMultY As Double
    Public Property VaoMultZ As Double
    Public Property VaoSizeR As Double
    Public Property VaoSizeX As Double
    Public Property VaoSizeY As Double
    Public Property VaoSizeZ As Double
    ' VacuumForm: the insert the vacuum form drops onto the foot, its outline and guide.
    ''' <summary>The insert exists when it is included (as InsertExistenceCheck reads it).</summary>
    Public Function Exists() As Boolean
        Return IncludeInsert
    End Function
    Public Property SubD As Rhino.Geometry.SubD
    Public Property SubDID As Guid
    Public Property TrimSubD As Rhino.Geometry.SubD
    Public Property OutlineCurve As NurbsCurve
    Public Property GuideCurve As NurbsCurve
    Public Property AnchorPoint As Rhino.Geometry.Point

    ''' <summary>
    ''' Makes the SubD the vacuum form drops: a copy of the insert's top SubD (InsertTopSubD). One
    ''' already made is kept unless fresh is set.
    ''' </summary>
    Public Sub Build(fresh As Boolean)
        If InsertTopSubD Is Nothing Then Exit Sub
        If fresh OrElse SubD Is Nothing Then SubD = DirectCast(InsertTopSubD.Duplicate(), Rhino.Geometry.SubD)
    End Sub

    ''' <summary>Adds the insert's SubD to the document with the insert's attributes and keeps its id.</summary>
    Public Sub AddToDocument(doc As Rhino.RhinoDoc)
        If SubD Is Nothing Then Exit Sub
        Dim settings As DocumentSettings = BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings
        Dim attributes As Rhino.DocObjects.ObjectAttributes = If(settings Is Nothing, Nothing, TryCast(settings.InsertAttributes, Rhino.DocObjects.ObjectAttributes))
        SubDID = If(attributes Is Nothing, doc.Objects.AddSubD(SubD), doc.Objects.AddSubD(SubD, attributes))
    End Sub

    ''' <summary>Redraws the document's views, first zooming the active view to its extents if asked.</summary>
    Public Sub UpdateView(doc As Rhino.RhinoDoc, zoomExtents As Boolean)
        If zoomExtents AndAlso doc.Views.ActiveView IsNot Nothing Then doc.Views.ActiveView.ActiveViewport.ZoomExtents()
        doc.Views.Redraw()
    End Sub
    ' Insert.DrawDimensions: the toe profile's height, drawn as DTProfileCSHeight beside the heel profile's HProfileCSHeight.
    Public Property TProfileCSHeight As Double
    ' The fit commands (Commands.vb): the insert's variant slot and its named parameters,
    ' and its height at a length position.
    Public Property SlotID As Integer
    Public Property Info As Dictionary(Of String, String) = New Dictionary(Of String, String)()
    ''' <summary>The highest point of the insert's top (else its body) straight above the given X on the centre line; 0 where it has none.</summary>
    Public Function HeightAtPos(x As Double) As Double
        Dim body As Brep = If(InsertTop, InsertBody)
        If body Is Nothing Then Return 0
        Dim box As BoundingBox = body.GetBoundingBox(True)
        Dim probe As New LineCurve(New Point3d(x, 0, box.Min.Z - 1), New Point3d(x, 0, box.Max.Z + 1))
        Dim overlaps As Curve() = Nothing, hits As Point3d() = Nothing
        Rhino.Geometry.Intersect.Intersection.CurveBrep(probe, body, 0.001, overlaps, hits)
        If hits Is Nothing OrElse hits.Length = 0 Then Return 0
        Return hits.Max(Function(h) h.Z)
    End Function
    ' The build buttons: the morphed design's curves, surfaces and plane, main and
    ' alternate, that the insert's morphed-curve add steps (Insert.AddMorphedCurves.vb) add, and their ids.
    Public Property HasAngle As Boolean
    Public Property MorphPlane As Plane
    Public Property ToCurveList As List(Of NurbsCurve)
    Public Property BacktoCurve As Curve
    Public Property BacktoSurface As Brep
    Public Property FronttoSurface As Brep
    Public Property TopToSurface As Brep
    Public Property BottomToSurface As Brep
    Public Property LeftToSurface As Brep
    Public Property RightToSurface As Brep
    Public Property AngleToSurface As Brep
    Public Property AngleToSurface2 As Brep
    Public Property UpperOffsetSurface As Brep
    Public Property LowerOffsetSurface As Brep
    Public Property EnvelopeSideClipCrv1 As Curve
    Public Property EnvelopeSideClipCrv2 As Curve
    Public Property EnvelopeFrontClipCurve As Curve
    Public Property AngleCurve As Curve
    Public Property UpperOffsetCurve As Curve
    Public Property LowerOffsetCurve As Curve
    Public Property NestingWire As Curve
    Public Property EnvelopeProjectionBottom As Surface
    Public Property EnvelopeProjectionTop As Surface
    Public Property MaxBackPart As Guid
    Public Property MaxBack As Guid
    Public Property MaxBackSrf As Guid
    Public Property MaxFrontSrf As Guid
    Public Property MaxTopSrf As Guid
    Public Property MaxBottomSrf As Guid
    Public Property MaxLeftSrf As Guid
    Public Property MaxRightSrf As Guid
    Public Property EnvelopeSideClipCrv1Ob As Guid
    Public Property EnvelopeSideClipCrv2Ob As Guid
    Public Property EnvelopeFrontClipCurveOb As Guid
    Public Property MaxAngleSrf As Guid
    Public Property MaxAngleSrf2 As Guid
    Public Property AngleCurveOb As Guid
    Public Property UpperOffsetSrfOb As Guid
    Public Property LowerOffsetSrfOb As Guid
    Public Property UpperOffsetCurveOb As Guid
    Public Property LowerOffsetCurveOb As Guid
    Public Property NestingWireOb As Guid
    Public Property EnvelopeProjectionBottomOb As Guid
    Public Property EnvelopeProjectionTopOb As Guid
    Public Property MorphPlaneAlt As Plane
    Public Property ToCurveListAlt As List(Of NurbsCurve)
    Public Property BacktoCurveAlt As Curve
    Public Property BacktoSurfaceAlt As Brep
    Public Property FronttoSurfaceAlt As Brep
    Public Property TopToSurfaceAlt As Brep
    Public Property BottomToSurfaceAlt As Brep
    Public Property LeftToSurfaceAlt As Brep
    Public Property RightToSurfaceAlt As Brep
    Public Property AngleToSurfaceAlt As Brep
    Public Property AngleToSurface2Alt As Brep
    Public Property UpperOffsetSurfaceAlt As Brep
    Public Property LowerOffsetSurfaceAlt As Brep
    Public Property EnvelopeSideClipCrv1Alt As Curve
    Public Property EnvelopeSideClipCrv2Alt As Curve
    Public Property EnvelopeFrontClipCurveAlt As Curve
    Public Property AngleCurveAlt As Curve
    Public Property UpperOffsetCurveAlt As Curve
    Public Property LowerOffsetCurveAlt As Curve
    Public Property NestingWireAlt As Curve
    Public Property EnvelopeProjectionBottomAlt As Surface
    Public Property EnvelopeProjectionTopAlt As Surface
    Public Property MaxBackPartAlt As Guid
    Public Property MaxBackAlt As Guid
    Public Property MaxBackSrfAlt As Guid
    Public Property MaxFrontSrfAlt As Guid
    Public Property MaxTopSrfAlt As Guid
    Public Property MaxBottomSrfAlt As Guid
    Public Property MaxLeftSrfAlt As Guid
    Public Property MaxRightSrfAlt As Guid
    Public Property EnvelopeSideClipCrv1AltOb As Guid
    Public Property EnvelopeSideClipCrv2AltOb As Guid
    Public Property EnvelopeFrontClipCurveAltOb As Guid
    Public Property MaxAngleSrfAlt As Guid
    Public Property MaxAngleSrf2Alt As Guid
    Public Property AngleCurveAltOb As Guid
    Public Property UpperOffsetSrfAltOb As Guid
    Public Property LowerOffsetSrfAltOb As Guid
    Public Property UpperOffsetCurveAltOb As Guid
    Public Property LowerOffsetCurveAltOb As Guid
    Public Property NestingWireAltOb As Guid
    Public Property EnvelopeProjectionBottomAltOb As Guid
    Public Property EnvelopeProjectionTopAltOb As Guid
End Class
