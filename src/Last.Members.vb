' Members of Last that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Last
    ' The fit commands (Commands.vb): the last's size number the fit maps to a foot length.
    Public Property IpsLast As Double
    ' Commands that change the last
    ' GirthCurveAveraging: the six girths' source, target, start, end, upper and lower values.
    Public Property Girth1Source As Double
    ''' <summary>
    ''' Girth1Source, just above, and the five properties from here on make up the first girth's
    ''' group. Each of the five later groups repeats the same Source, Target, Start, End, Upper,
    ''' Lower order under its own number, so code that loops over girths has to map number and
    ''' suffix to a property name itself.
    ''' </summary>
    Public Property Girth1Target As Double
    Public Property Girth1Start As Double
    Public Property Girth1End As Double
    Public Property Girth1Upper As Double
    Public Property Girth1Lower As Double
    ''' <summary>
    ''' The second girth group starts here. All thirty-six girth values are plain auto-properties
    ''' that start at 0.0 and are not checked against each other, so nothing here keeps Start below
    ''' End or Lower below Upper.
    ''' </summary>
    Public Property Girth2Source As Double
    Public Property Girth2Target As Double
    Public Property Girth2Start As Double
    Public Property Girth2End As Double
    Public Property Girth2Upper As Double
    Public Property Girth2Lower As Double
    Public Property Girth3Source As Double
    Public Property Girth3Target As Double
    Public Property Girth3Start As Double
    Public Property Girth3End As Double
    Public Property Girth3Upper As Double
    Public Property Girth3Lower As Double
    Public Property Girth4Source As Double
    Public Property Girth4Target As Double
    Public Property Girth4Start As Double
    Public Property Girth4End As Double
    Public Property Girth4Upper As Double
    Public Property Girth4Lower As Double
    Public Property Girth5Source As Double
    Public Property Girth5Target As Double
    Public Property Girth5Start As Double
    Public Property Girth5End As Double
    Public Property Girth5Upper As Double
    Public Property Girth5Lower As Double
    ''' <summary>
    ''' The sixth group is the last one: there is no Girth7, so six is the fixed count of girths
    ''' this class can hold.
    ''' </summary>
    Public Property Girth6Source As Double
    Public Property Girth6Target As Double
    Public Property Girth6Start As Double
    Public Property Girth6End As Double
    Public Property Girth6Upper As Double
    Public Property Girth6Lower As Double

    ' AdjustSurfacingCurveControlPointPosition: the first and second surfacing-curve control points
    ' are the medial and lateral ones (their point index and how far it moves).
    Public Property FirstControlPointIndex As Integer
        Get
            ' The getter and setter pass straight through to MedialSurfacingCurvePointIndexToMove
            ' with no range check. Any integer is stored as given, including a negative one or one
            ' past the curve's last control point.
            Return MedialSurfacingCurvePointIndexToMove
        End Get
        Set(value As Integer)
            MedialSurfacingCurvePointIndexToMove = value
        End Set
    End Property
    ''' <summary>
    ''' The offset is the medial field's percent of ball girth, not a distance. Setting 5 stores 5
    ''' in MedialSurfacingCurveMaxPercentOfBallGirthToMove unchanged, with no conversion to model
    ''' units.
    ''' </summary>
    Public Property FirstControlPointOffset As Double
        Get
            Return MedialSurfacingCurveMaxPercentOfBallGirthToMove
        End Get
        Set(value As Double)
            MedialSurfacingCurveMaxPercentOfBallGirthToMove = value
        End Set
    End Property
    ''' <summary>
    ''' The second control point follows the same pattern as the first, on the lateral side. Its
    ''' index and percent go to the Lateral fields, so the medial and lateral moves are set
    ''' independently.
    ''' </summary>
    Public Property SecondControlPointIndex As Integer
        Get
            Return LateralSurfacingCurvePointIndexToMove
        End Get
        Set(value As Integer)
            LateralSurfacingCurvePointIndexToMove = value
        End Set
    End Property
    Public Property SecondControlPointOffset As Double
        Get
            Return LateralSurfacingCurveMaxPercentOfBallGirthToMove
        End Get
        Set(value As Double)
            LateralSurfacingCurveMaxPercentOfBallGirthToMove = value
        End Set
    End Property

    ' AdjustLastDepthForFootbeds: the depths at the start (heel), mid-point and crown (toe) are the
    ' last's insert depths; MidPoint is where the mid-point depth is taken.
    Public Property StartDepth As Double
        Get
            ' StartDepth is stored in InsertDepthAtHeel, so reading it after AdjustDepth gives
            ' startOld + startShift.
            Return InsertDepthAtHeel
        End Get
        Set(value As Double)
            InsertDepthAtHeel = value
        End Set
    End Property
    ''' <summary>
    ''' MidDepth is the plain InsertDepth field, so any reader of InsertDepth sees every value set
    ''' through MidDepth or through AdjustDepth.
    ''' </summary>
    Public Property MidDepth As Double
        Get
            Return InsertDepth
        End Get
        Set(value As Double)
            InsertDepth = value
        End Set
    End Property
    ''' <summary>
    ''' CrownDepth is InsertDepthAtToe. Together with StartDepth and MidDepth, these three wrappers
    ''' are the only members AdjustDepth writes depths through.
    ''' </summary>
    Public Property CrownDepth As Double
        Get
            Return InsertDepthAtToe
        End Get
        Set(value As Double)
            InsertDepthAtToe = value
        End Set
    End Property
    ''' <summary>
    ''' MidPoint is an auto-property of its own, not backed by an insert field. AdjustDepth neither
    ''' reads nor writes it, so it only holds what a caller stores.
    ''' </summary>
    Public Property MidPoint As Double

    ''' <summary>
    ''' Sets the three depths to their old values plus their shifts and, when rotate is True, moves
    ''' the last's solid down by the start shift and turns it about the Y axis at its heel end so
    ''' that the toe end moves by the crown shift.
    ''' </summary>
    Public Sub AdjustDepth(startShift As Double, startOld As Double, midShift As Double, midOld As Double, crownShift As Double, crownOld As Double, rotate As Boolean)
        ' Each new depth is the old value plus its shift, using the old value the caller passes
        ' rather than the current property. For example, AdjustDepth(2, 10, ...) sets StartDepth
        ' to 12 even if StartDepth was already 11, so repeating a call with the same arguments
        ' does not add the shift twice.
        StartDepth = startOld + startShift
        MidDepth = midOld + midShift
        CrownDepth = crownOld + crownShift
        ' The depths are always written first. Only the solid move is skipped when rotate is False
        ' or BLS is Nothing, so the call still updates depths without a solid.
        If Not rotate OrElse BLS Is Nothing Then Return
        ' The box is taken from the solid before it moves. False asks for the quick box rather
        ' than the tight one, so span and heel may sit slightly outside the true extents.
        Dim box As BoundingBox = BLS.GetBoundingBox(False)
        ' The pivot lies on the box's minimum-X, minimum-Z edge, so the low-X end is treated as
        ' the heel. Y is set to 0 because a rotation about an axis parallel to Y gives the same
        ' result wherever the pivot sits along Y.
        Dim heel As New Point3d(box.Min.X, 0, box.Min.Z)
        ' span is the solid's extent along X. It is the lever arm that turns the crown-minus-start
        ' difference into an angle.
        Dim span As Double = box.Max.X - box.Min.X
        ' The move is made on a duplicate and assigned back at the end, so the Brep object BLS
        ' held before the call is left as it was for any code still holding it.
        Dim moved As Brep = BLS.DuplicateBrep()
        ' The Z translation is negative, so a positive start shift lowers the whole solid by that
        ' amount; startShift 1 moves every point 1 unit down.
        moved.Transform(Transform.Translation(0, 0, -startShift))
        ' The pivot is lowered by startShift to follow the translated heel edge. A positive turn
        ' about +Y lowers points at larger X, so the toe drops a further span·sin(angle). Example:
        ' span 250, startShift 1, crownShift 3 gives atan2(2, 250) ≈ 0.008 rad, so the toe drops
        ' about 1 + 2 = 3 while the heel edge drops 1. Equal shifts give angle 0, a pure
        ' translation, and span 0 skips the turn.
        If span > 0 Then moved.Transform(Transform.Rotation(Math.Atan2(crownShift - startShift, span), Vector3d.YAxis, heel - New Vector3d(0, 0, startShift)))
        ' Only the in-memory solid is replaced; this method does not touch the document object
        ' stored under BLSID.
        BLS = moved
    End Sub

    ' ChangeToeStyle: the toe style is the toe style number; the three toe options are the last's
    ' first three toe flags; the toe text is its own.
    Public Property ToeStyle As Double
        Get
            ' The style is passed through as a Double with no rounding in this wrapper, so a value
            ' such as 2.5 is stored as given.
            Return ToeStyleNumber
        End Get
        Set(value As Double)
            ToeStyleNumber = value
        End Set
    End Property
    Public Property ToeOption1 As Boolean
        Get
            ' The three toe options are independent Boolean wrappers, each writing only its own
            ' flag, so setting ToeOption1 leaves ToeOption2 and ToeOption3 as they were.
            Return IncludeChopToe
        End Get
        Set(value As Boolean)
            IncludeChopToe = value
        End Set
    End Property
    Public Property ToeOption2 As Boolean
        Get
            Return GradeToeBoxHeightWithBallGirthHeight
        End Get
        Set(value As Boolean)
            GradeToeBoxHeightWithBallGirthHeight = value
        End Set
    End Property
    Public Property ToeOption3 As Boolean
        Get
            Return ManualToeWallCurveExitAngles
        End Get
        Set(value As Boolean)
            ManualToeWallCurveExitAngles = value
        End Set
    End Property
    ''' <summary>
    ''' ToeText is an auto-property that stays Nothing until a caller sets it, unlike the toe
    ''' options above, which forward to flags of the last.
    ''' </summary>
    Public Property ToeText As String

    ' ChangeInsertStyle: the last's insert option is its trim by the insert surface
    ' (ChangeInsertParameterization's last option).
    Public Property InsertStyleOption As Boolean
        Get
            ' The getter and setter go straight to TrimLastByInsertSurface with no separate
            ' insert-style copy, so any other reader of that flag sees the change at once.
            Return TrimLastByInsertSurface
        End Get
        Set(value As Boolean)
            TrimLastByInsertSurface = value
        End Set
    End Property

    ' DrawClippingPlanes: the first and second curves along the last are its centre and bottom
    ' lines (it reads CHA, CLbcxz, WedgeAngle, HeelAxisAngle and BLS by their own names).
    Public Property FirstCurve As NurbsCurve
        Get
            ' FirstCurve shares CCL with CenterCurve and with AxisCurves, which lists CCL first
            ' when it is set, so setting any of these names changes what the others return.
            Return CCL
        End Get
        Set(value As NurbsCurve)
            CCL = value
        End Set
    End Property
    ''' <summary>
    ''' SecondCurve is CBL, which AxisCurves returns after CCL whenever both are set.
    ''' </summary>
    Public Property SecondCurve As NurbsCurve
        Get
            Return CBL
        End Get
        Set(value As NurbsCurve)
            CBL = value
        End Set
    End Property

    ' AddThongSlot: the last's width is its ball width, its base point its origin point Op, its
    ' brep the solid BLS and its object id BLSID.
    Public Property Width As Double
        Get
            ' Width reads and writes BallWidth directly, so the thong slot and any other reader of
            ' BallWidth use the same number.
            Return BallWidth
        End Get
        Set(value As Double)
            BallWidth = value
        End Set
    End Property
    Public Property BasePoint As Point3d
        Get
            ' Point3d is a structure, so the getter hands back a copy of Op. Changing X on the
            ' returned point does not move the base point; assign a whole new point through the
            ' setter instead.
            Return Op
        End Get
        Set(value As Point3d)
            Op = value
        End Set
    End Property
    ' Joints, pins and the parts of a shoe
    ''' <summary>The last's Brep (BL).</summary>
    Public Property Brep As Brep
        Get
            ' Brep, LastBrep and BlandBrep all read BL, and HasGeometry tests it, so a value set
            ' here shows up through all four. The getter returns the object itself, not a
            ' duplicate, so transforming the result changes the last's geometry.
            Return BL
        End Get
        Set(value As Brep)
            BL = value
        End Set
    End Property
    Public Property ObjectId As Guid
        Get
            ' ObjectId is BLSID, the id that EvaluateAndRestorePreviousConstruction and
            ' SeparateObjectByLayer look up. It is a separate field from the Brep property above,
            ' which is BL.
            Return BLSID
        End Get
        Set(value As Guid)
            BLSID = value
        End Set
    End Property

    ' Reestablish: as Establish (commands_rui.vb) does, the body goes into one of the four SubD
    ' breps, chosen by the trim flag (TrimLastByInsertSurface, Establish's FlagSettingsReader) and by
    ' the ankle flag, and the six curves are the CLTt curves and the dorsal profile, read back from
    ' their ids (CLbID, CLbmID, CLblID, CLbfID, CLtID, CDpID, as Establish reads them).
    Public Property IsFlat As Boolean
        Get
            ' IsFlat reads and writes IncludeAnkleSection directly, so True here means that flag
            ' is True.
            Return IncludeAnkleSection
        End Get
        Set(value As Boolean)
            IncludeAnkleSection = value
        End Set
    End Property

    ''' <summary>Marks the last as established or not before it is established again.</summary>
    Public Sub Reset(value As Boolean)
        ' Established is also what Exists returns, so Reset(False) makes Exists report False until
        ' something sets the flag again.
        Established = value
    End Sub
    Public Sub SetLeftBody(value As Brep)
        ' The four body setters fill four separate brep slots. Each replaces only its own slot and
        ' leaves the other three unchanged, and passing Nothing clears that slot.
        BLSubDBrep = value
    End Sub
    Public Sub SetLeftFlatBody(value As Brep)
        BLIASubDBrep = value
    End Sub
    Public Sub SetRightBody(value As Brep)
        ' The Right setters write the TrimmedByOrthotic slots and the Flat setters write the BLIA
        ' slots. Code that chooses a slot from the trim and ankle flags has to call the matching
        ' setter, because the mapping is fixed here.
        BLTrimmedByOrthoticSubDBrep = value
    End Sub
    Public Sub SetRightFlatBody(value As Brep)
        BLIATrimmedByOrthoticSubDBrep = value
    End Sub
    Public Sub SetOutline(value As NurbsCurve)
        ' SetOutline writes CLb, while OutlineCurve and ProfileCurve read CLbf, so a curve stored
        ' here is not what those properties return.
        CLb = value
    End Sub
    ''' <summary>
    ''' OutlineId is CLbID, the same field as Part05Id, so the outline's document id can be set
    ''' through either name.
    ''' </summary>
    Public Property OutlineId As Guid
        Get
            Return CLbID
        End Get
        Set(value As Guid)
            CLbID = value
        End Set
    End Property
    Public Sub SetTopLine(value As NurbsCurve)
        ' These setters store the curve fields one by one without touching their ids. The matching
        ' ids (CLbmID, CLblID, CLbfID, CLtID, CDpID) are Part06Id to Part10Id.
        CLbm = value
    End Sub
    Public Sub SetInsideLine(value As NurbsCurve)
        CLbl = value
    End Sub
    Public Sub SetOutsideLine(value As NurbsCurve)
        ' The CLbf written here is the same curve that ProfileCurve and OutlineCurve return.
        CLbf = value
    End Sub
    Public Sub SetHeelCurve(value As NurbsCurve)
        CLt = value
    End Sub
    Public Sub SetToeCurve(value As NurbsCurve)
        ' SetToeCurve writes CDp, whose document id is Part10Id.
        CDp = value
    End Sub
    ''' <summary>The last's centre lines (Brep Centerlines), those that are set.</summary>
    Public Function AxisCurves() As List(Of Curve)
        ' The array is built in the fixed order CCL, CBL, CHA, and Where keeps that order while
        ' dropping unset curves. With only CCL and CHA set the result is {CCL, CHA}; with none set
        ' it is an empty list, never Nothing. A new list is made on each call, so adding to it
        ' does not change the last.
        Return New Curve() {CCL, CBL, CHA}.Where(Function(c) c IsNot Nothing).ToList()
    End Function
    ''' <summary>
    ''' ProfileCurve and OutlineCurve are two names for CLbf, so a value set through one is read
    ''' back through the other.
    ''' </summary>
    Public Property ProfileCurve As NurbsCurve
        Get
            Return CLbf
        End Get
        Set(value As NurbsCurve)
            CLbf = value
        End Set
    End Property

    ' GradeFootwearForm: the girth and instep curves it measures are the ball and instep girths, the
    ' centre curve the centre line, the outline curve the bottom's foot line (the bottom line CLb,
    ' the ball point Mcxy and the pivot Hcxy it reads by their own names, and its base cell is the
    ' last's SizeIndex and WidthIndex), the shell the solid without its top; the medial and lateral
    ' points the met points, their floor points the contact points.
    Public Property CBGCurve As NurbsCurve
        Get
            ' CBGCurve is CBG, whose document id is Part18Id.
            Return CBG
        End Get
        Set(value As NurbsCurve)
            CBG = value
        End Set
    End Property
    ''' <summary>
    ''' InstepCurve and CIGCurve both read and write CIG, so they can never differ. CIG's document
    ''' id is Part23Id.
    ''' </summary>
    Public Property InstepCurve As NurbsCurve
        Get
            Return CIG
        End Get
        Set(value As NurbsCurve)
            CIG = value
        End Set
    End Property
    Public Property CIGCurve As NurbsCurve
        Get
            Return CIG
        End Get
        Set(value As NurbsCurve)
            CIG = value
        End Set
    End Property

    ''' <summary>The centreline (CCL).</summary>
    Public Property CenterCurve As Curve
        Get
            ' CenterCurve is typed Curve while FirstCurve is typed NurbsCurve; both read and write
            ' CCL.
            Return CCL
        End Get
        Set(value As Curve)
            ' Any curve type is accepted and converted with ToNurbsCurve, so a LineCurve or
            ' PolylineCurve is stored in NURBS form. Nothing clears CCL without calling
            ' ToNurbsCurve.
            CCL = If(value Is Nothing, Nothing, value.ToNurbsCurve())
        End Set
    End Property
    Public Property OutlineCurve As NurbsCurve
        Get
            ' OutlineCurve reads CLbf, the same field SetOutsideLine writes, not the CLb that
            ' SetOutline writes.
            Return CLbf
        End Get
        Set(value As NurbsCurve)
            CLbf = value
        End Set
    End Property
    Public Property ShellBrep As Brep
        Get
            ' ShellBrep is BLSNoTop, the same brep SplitSideBrep returns.
            Return BLSNoTop
        End Get
        Set(value As Brep)
            BLSNoTop = value
        End Set
    End Property
    Public Property MedialPoint As Point3d
        Get
            ' MedialPoint and LateralPoint pass through to their own fields, and the floor points
            ' below pass through to separate fields. Setting a point therefore does not move its
            ' floor point, nor the reverse.
            Return Mm
        End Get
        Set(value As Point3d)
            Mm = value
        End Set
    End Property
    Public Property LateralPoint As Point3d
        Get
            Return Ml
        End Get
        Set(value As Point3d)
            Ml = value
        End Set
    End Property
    Public Property MedialFloorPoint As Point3d
        Get
            Return Mmcxy
        End Get
        Set(value As Point3d)
            Mmcxy = value
        End Set
    End Property
    Public Property LateralFloorPoint As Point3d
        Get
            Return Mlcxy
        End Get
        Set(value As Point3d)
            Mlcxy = value
        End Set
    End Property
    ''' <summary>
    ''' WidthLine and the four values after it are plain auto-properties with no link to the fields
    ''' above. Line is a structure, so changing the ends of the returned line changes only that
    ''' copy.
    ''' </summary>
    Public Property WidthLine As Line
    Public Property ScaleFactor As Double
    Public Property MedialFloorHeight As Double
    Public Property LateralFloorHeight As Double
    Public Property BallAngle As Double
    ' Feet: where the 2D foot is placed against the last (Foot.Import2DFootModel).
    Public Property ReferencePoint As Point3d
    ''' <summary>
    ''' Position and Correction start at 0.0 and hold only what a caller stores; nothing in this
    ''' class combines them with ReferencePoint.
    ''' </summary>
    Public Property Position As Double
    Public Property Correction As Double
    ' Feet: where the foot is placed against the last (Foot.Measure2DFoot, Foot.Adjust3DFootPosture).
    Public Property HeelPoint As Point3d
    ''' <summary>
    ''' BackPoint and FrontPoint are Rhino.Geometry.Point objects, a reference type wrapping a
    ''' location, unlike HeelPoint's Point3d structure. They start as Nothing, and changing the
    ''' Location of a returned Point changes the stored one.
    ''' </summary>
    Public Property BackPoint As Rhino.Geometry.Point
    Public Property FrontPoint As Rhino.Geometry.Point
    ''' <summary>
    ''' OffsetDistance, OffsetAngle, Allowance and Size are stored as given. Nothing here fixes
    ''' whether OffsetAngle is in degrees or radians, and Size is separate from IpsLast.
    ''' </summary>
    Public Property OffsetDistance As Double
    Public Property OffsetAngle As Double
    Public Property Allowance As Double
    Public Property Size As Double
    ''' <summary>The last's Positioned flag, under the name the 3D foot's posture step reads.</summary>
    Friend ReadOnly Property IsPositioned As Boolean
        Get
            ' The property is Friend and read-only, so only code in the same assembly can read
            ' Positioned through it and none can set it this way. IsTransformed returns the same
            ' flag publicly.
            Return Positioned
        End Get
    End Property
    ' The cross sections (Insert.DesignCrossSectionCurve): the last's medial and lateral side curves, and its
    ' placement (plain and mirrored) when it has been positioned (Mirrored, Last.vb).
    Public Property RF As NurbsCurve
    Public Property LF As NurbsCurve
    ''' <summary>
    ''' Placement and MirroredPlacement are two separate auto-properties; setting one neither
    ''' derives nor updates the other.
    ''' </summary>
    Public Property Placement As Placement
    Public Property MirroredPlacement As Placement
    Public Function IsTransformed() As Boolean
        ' IsTransformed and IsPositioned both return Positioned, so the two always agree.
        Return Positioned
    End Function
    ' Orthotics: the flatten form's depth is the offset FlattenLast lays its pieces out by.
    Public Property FlattenDepth As Double
    ' Its wall styles are read by no flattening step (FlattenLast, FlattenInsert, FlattenSole and
    ' FlattenBottomSides read no wall style), nor is their namesake LastWallsFlatteningApproach.
    Public Property MedialWall As String
    ''' <summary>
    ''' Both wall styles are strings that start as Nothing until set.
    ''' </summary>
    Public Property LateralWall As String
    ' The last's pieces as the gaze and flatten commands (CommandEvents) name them.
    Public Function HasGeometry() As Boolean
        ' HasGeometry tests only BL. The top, bottom and side breps returned below may still be
        ' Nothing when it is True, and may be set when it is False.
        Return BL IsNot Nothing
    End Function
    Public Function QuadCount() As Integer
        ' QuadCount returns QuadMeshCount as stored; this call does not mesh or count anything.
        Return QuadMeshCount
    End Function
    Public Function TopBrep() As Brep
        ' Each piece accessor here returns its field itself, not a duplicate. A transform applied
        ' to the result changes the last's brep, and an unset piece comes back as Nothing.
        Return BLT
    End Function
    Public Function BottomBrep() As Brep
        Return BLB
    End Function
    Public Function BlandBrep() As Brep
        ' BlandBrep returns BL, the same brep as the Brep and LastBrep properties.
        Return BL
    End Function
    Public Function SideBrep() As Brep
        Return BLS
    End Function
    Public Function SideCBrep() As Brep
        Return BLCm
    End Function
    Public Function SideLBrep() As Brep
        Return BLCl
    End Function
    Public Function SplitTopBrep() As Brep
        Return BLTW
    End Function
    Public Function SplitSideBrep() As Brep
        ' SplitSideBrep returns BLSNoTop, the same brep as ShellBrep.
        Return BLSNoTop
    End Function
    Public Function InvertBottomBrep() As Brep
        Return BLBPatched
    End Function
    Public Function BackBottomBrep() As Brep
        Return BLBW
    End Function
    Public Function AllBrep() As Brep
        ' AllBrep returns the stored BLJoinedWithBottom field; no join is made on each call.
        Return BLJoinedWithBottom
    End Function
    ''' <summary>
    ''' The flags and surfaces from here are plain auto-properties that start False or Nothing. The
    ''' back and split surfaces are separate slots, so setting WavySurface leaves BackWavySurface
    ''' and the split ones unchanged.
    ''' </summary>
    Public Property IsSplitByVector As Boolean
    Public Property IsBackType As Boolean
    Public Property ArtStampEnabled As Boolean
    Public Property TremorEnabled As Boolean
    Public Property WavySurface As Surface
    Public Property BackWavySurface As Surface
    Public Property SplitWavySurface As Surface
    Public Property SplitBackWavySurface As Surface
    ' MaterialThicknesses saves its box 45 here
    Public Property Thickness45 As Double

    ''' <summary>
    ''' IsFlattened is a separate flag: setting FlattenedBrep does not set it, so the two have to be
    ''' kept in step by whoever sets them.
    ''' </summary>
    Public Property IsFlattened As Boolean
    Public Property FlattenedBrep As Brep
    ''' <summary>
    ''' MirroredBrep and MirroredFlattenedBrep are stored independently of FlattenedBrep; none of
    ''' the three is computed from another here.
    ''' </summary>
    Public Property MirroredBrep As Brep
    Public Property MirroredFlattenedBrep As Brep
    ' The flattening (FlattenLast): the curves that open the hanger hole; CreateAlphaJoint's layout offset.
    Public Property TopOpenCurve As Curve
    Public Property FrontOpenCurve As Curve
    Public Property RearOpenCurve As Curve
    Public Property SideOpenCurve As Curve
    ''' <summary>
    ''' LayoutOffset is a plain Double that starts at 0.0.
    ''' </summary>
    Public Property LayoutOffset As Double
    ' Feet: the part's document objects as the edit-curve command draws, highlights,
    ' selects, shows and hides them (PartDocumentObjects).
    Friend Sub Draw(doc As RhinoDoc)
        ' Each of these four methods passes the last itself to PartDocumentObjects along with the
        ' document the caller gives. The same last can therefore be drawn into any open document,
        ' not only the active one.
        PartDocumentObjects.Draw(Me, doc)
    End Sub
    Friend Sub Highlight(doc As RhinoDoc)
        PartDocumentObjects.Highlight(Me, doc)
    End Sub
    Friend Sub SelectObjects(doc As RhinoDoc, addToSelection As Boolean)
        PartDocumentObjects.SelectObjects(Me, doc, addToSelection)
    End Sub
    Friend Sub SetObjectsVisible(doc As RhinoDoc, visible As Boolean)
        ' Visibility applies to the object set PartDocumentObjects.DocumentObjects finds for this
        ' last in doc at the time of the call; objects added later are not affected by this call.
        PartDocumentObjects.SetVisible(PartDocumentObjects.DocumentObjects(Me, doc), doc, visible)
    End Sub
    ' Morph: MorphFFD's landmark curves of the last (no member of the last holds them),
    ' whether the optional one is set, and the body it remeshes (the last's body BL). The landmarks
    ' (a dental arch's: gingiva, commissures) and the document curves of their names are made, named,
    ' loaded or asked for by no file: they stay unset, and MorphFFD stops at MorphFFD.vb:239.
    Friend Property LowArchLandmark As NurbsCurve
    ''' <summary>
    ''' The landmark curves are Friend auto-properties that start as Nothing, so only code in the
    ''' same assembly can set them.
    ''' </summary>
    Friend Property ExternalMedialFixedPoint As NurbsCurve
    Friend Property MonatomicSurfaceMedial As NurbsCurve
    Friend Property AAnterior As NurbsCurve
    Friend Property AAnteriorPointOnGingiva As NurbsCurve
    Friend Property AAnteriorFortuitous As NurbsCurve
    Friend Property BImmediateToEachSide1 As NurbsCurve
    Friend Property BImmediateToEachSideOnGingiva1 As NurbsCurve
    Friend Property BImmediateToEachSideFortuitous1 As NurbsCurve
    Friend Property BisectorPoint As NurbsCurve
    Friend Property BisectorPointOnGingiva As NurbsCurve
    Friend Property Commisure1Point As NurbsCurve
    Friend Property Commisure1PointOnGingiva As NurbsCurve
    Friend Property Commisure1FortuitousPoint As NurbsCurve
    Friend Property SSImmediateToEachSide As NurbsCurve
    Friend Property BImmediateToEachSide2 As NurbsCurve
    Friend Property BImmediateToEachSideOnGingiva2 As NurbsCurve
    Friend Property BImmediateToEachSideFortuitous2 As NurbsCurve
    Friend Property ExtraLandmark As NurbsCurve
    Friend Property OptionalLandmark As NurbsCurve
    ''' <summary>
    ''' HasOptionalLandmark is a flag of its own. Setting OptionalLandmark does not set it, and
    ''' clearing the flag does not clear the curve.
    ''' </summary>
    Friend Property HasOptionalLandmark As Boolean
    Friend Property LastBrep As Brep
        Get
            ' LastBrep is BL again, like Brep and BlandBrep, so a body remeshed and stored through
            ' this name is what all those names return.
            Return BL
        End Get
        Set(value As Brep)
            BL = value
        End Set
    End Property

    ' The general style settings CollectLastGeneralStyleParameters (Last.CollectGeneralStyleParameters.vb) reads.
    Public Property LastSectionAxisMultiplier As Double
    ''' <summary>
    ''' All the section settings here are Double auto-properties that start at 0.0, including the
    ''' ones named as switches (Show, Is, Invert), so they are held as numbers rather than
    ''' True/False.
    ''' </summary>
    Public Property LastSectionVerticalAxisOffset As Double
    Public Property LastSectionShowBorderCurve As Double
    Public Property LastSectionShowAxis As Double
    Public Property LastSectionAutoGroupIntoLayerName As Double
    Public Property LastSectionShowLayerNameWatermarks As Double
    Public Property LastSectionShowSectionTitle As Double
    Public Property LastSectionShowSmallMapMarker As Double
    Public Property LastSectionAutoHatchContour As Double
    Public Property LastSectionMarkerWidthMultiplier As Double
    Public Property LastSectionGapMarksPerProductionLine As Double
    Public Property LastSectionMainSectionMarginNorthMultiplier As Double
    Public Property LastSectionCutbackHorizontalInverse As Double
    Public Property LastSectionShowSketchCutbackContour As Double
    Public Property LastSectionInvertSketchCutbackContour As Double
    Public Property LastSectionInvertSketchCutbackDirection As Double
    Public Property LastSectionCutbackPullCrvsAsDiv As Double
    Public Property LastSectionUseOuterContour As Double
    Public Property LastSectionCouterMaskAnchorPointMultiplier As Double
    Public Property LastSectionCouterMaskPeakPointMultiplier As Double
    Public Property LastSectionCutbackMaskTolerance As Double
    Public Property LastSectionCutbackMaskToleranceControl As Double
    Public Property LastSectionIsSectionContourGroup As Double
    Public Property LastSectionIsSectionGroupLocked As Double
    Public Property LastSectionSectionGroupSelect As Double
    Public Property LastSectionLineGenerateStartGroupID As Double
    Public Property LastSectionCalculateReferenceHatch As Double
    Public Property LastSectionUseReferenceHatch As Double
    Public Property LastSectionPullCrvsAsDiv As Double
    Public Property LastSectionAnchorPointUIsWVertWEast As Double
    Public Property LastSectionAnchorPointVIsWPluNWMinu As Double
    Public Property LastSectionParentPointUIsWVertWEast As Double
    Public Property LastSectionParentPointVIsWPluNWMinu As Double
    Public Property LastSectionOffParamStart As Double
    Public Property LastSectionOffsetInvert As Double
    Public Property LastSectionEndCrvsWidthInvert As Double
    Public Property LastSectionEndCrvsWidenIsInvert As Double
    Public Property LastSectionMoveAttachmentSideOffset As Double
    Public Property LastSectionExtendLinesWithAttachment As Double
    Public Property LastSectionShiftStartWarpPreservingTangents As Double
    Public Property LastSectionDivisionLineDirectionOpposite As Double
    Public Property LastSectionDivisionLinesPreTransformOpen As Double
    Public Property LastSectionExtendSketchBackgroundIgnoreOGBorders As Double
    Public Property LastSectionIsSectionOptimizeZ As Double
    Public Property LastSectionBlockEntities As Double
    Public Property LastSectionConnectorFoldoutCurvesEnabled As Double
    ''' <summary>
    ''' The foldout arc index is held as a Double, so code that uses it as an index has to convert
    ''' it to an integer first.
    ''' </summary>
    Public Property LastSectionConnectorFoldoutArcIndex As Double
    Public Property LastSectionConnectorFoldoutLineStart As Double
    Public Property LastSectionConnectorFoldoutLineEnd As Double
    Public Property LastSectionConnectorFoldoutFlipStart As Double
    Public Property LastSectionConnectorStartLineRoll As Double
    Public Property LastSectionConnectorEndLineRoll As Double
    Public Property LastSectionConnectorFoldoutToolsRotate As Double
    Public Property LastSectionConnectorFoldoutToolsTranslate As Double
    Public Property LastSectionConnectorPatternCurveLengthOffset As Double
    Public Property LastSectionCorsetCrvsLengthDirectionIsHorizWidth As Double
    Public Property LastSectionCorsetCrvsWidthDirectionIsUVertsWEast As Double
    Public Property LastSectionCorsetCrvsLengthDirectionIsUVertsWEast As Double
    Public Property LastSectionCorsetCrvsWidthDirectionIsHorizWidth As Double
    Public Property LastSectionCorsetCrvsOffsetLength As Double
    Public Property LastSectionCorsetCrvsLengthScale As Double
    Public Property LastSectionCorsetCrvsWidthScale As Double
    Public Property LastSectionCorsetCrvsOffsetWidth As Double
    Public Property LastSectionCorsetCrvsRotationNorth As Double
    Public Property LastSectionCorsetCurrentSection As Double
    Public Property LastSectionCorsetCrvsStartCorsetChanges As Double
    Public Property LastSectionCorsetCrvsEndCorsetChanges As Double
    Public Property LastSectionFullPanelsCrvsOffset As Double
    Public Property LastSectionButtonContourCrvsWidth As Double
    Public Property LastSectionHoleRingSnapPeakDistance As Double
    Public Property LastSectionCouterMaskAnchorPointUIsColReplace As Double
    Public Property LastSectionCouterMaskPeakPointUIsColReplace As Double
    Public Property LastSectionCutbackMaskAnchorPointUIsColReplace As Double
    Public Property LastSectionCutbackMaskPeakPointUIsColReplace As Double
    Public Property LastSectionPlaneAnchorPointUIsColReplace As Double
    Public Property LastSectionVerticalOutlineUseFill As Double
    Public Property LastSectionPositionOnCenterYorNOffset As Double
    Public Property LastSectionRotationAnchorPointUIsWVertWEast As Double
    Public Property LastSectionRotationAnchorPointVIsWPluNWMinu As Double
    Public Property LastSectionRotationAnchorPointUIsColReplace As Double
    Public Property LastSectionDrawWithLineStop As Double
    Public Property LastSectionDrawWithLineShiftStart As Double
    Public Property LastSectionDrawWithLineGrowProtrusions As Double
    Public Property LastSectionDrawWithLineUseLines As Double
    Public Property LastSectionDrawWithLineDirection As Double
    Public Property LastSectionExtendLinePointToGrid As Double
    Public Property LastSectionMSDrawWithLineToggleLine As Double
    Public Property LastSectionMSDrawWithLineSurpressHeadline As Double
    Public Property LastSectionPullANDWidenFlipHorizontal As Double
    Public Property LastSectionDevIsMaster As Double
    Public Property LastSectionDevIsSlave As Double
    Public Property LastSectionDevSplitMaster As Double
    Public Property LastSectionDevMarkPeakPoint As Double
    ''' <summary>
    ''' The knife counts are Doubles as well, so a fractional count such as 2.5 is stored unchanged.
    ''' </summary>
    Public Property LastSectionCuttingKnivesNumberV As Double
    Public Property LastSectionCuttingKnivesNumberH As Double
    Public Property LastSectionCuttingTypeDual As Double
    Public Property LastSectionCuttingTypeInverted As Double
    Public Property LastSectionCuttingTypeAngle As Double
    ' PrintPrepFormUI's names of the print preparation values: Value1-7
    ' and Parameter1-21 are the values PrintPrep presets in the same order and with the same table
    ' presets (the thimble's six measures first), Option1-5 the five printing flags beside them.
    Public Property Value1 As Double
        Get
            ' Value1 to Value6 map one-to-one onto the six Thymbol fields in this order: Diameter,
            ' Depth, HeadDiameter, HeadDepth, FixingScrewHoleDiameter, FixingScrewHoleDepth. No
            ' wrapper checks or converts its value.
            Return ThymbolDiameter
        End Get
        Set(value As Double)
            ThymbolDiameter = value
        End Set
    End Property
    Public Property Value2 As Double
        Get
            Return ThymbolDepth
        End Get
        Set(value As Double)
            ThymbolDepth = value
        End Set
    End Property
    Public Property Value3 As Double
        Get
            Return ThymbolHeadDiameter
        End Get
        Set(value As Double)
            ThymbolHeadDiameter = value
        End Set
    End Property
    Public Property Value4 As Double
        Get
            Return ThymbolHeadDepth
        End Get
        Set(value As Double)
            ThymbolHeadDepth = value
        End Set
    End Property
    Public Property Value5 As Double
        Get
            Return ThymbolFixingScrewHoleDiameter
        End Get
        Set(value As Double)
            ThymbolFixingScrewHoleDiameter = value
        End Set
    End Property
    Public Property Value6 As Double
        Get
            Return ThymbolFixingScrewHoleDepth
        End Get
        Set(value As Double)
            ThymbolFixingScrewHoleDepth = value
        End Set
    End Property
    Public Property Value7 As Double
        Get
            ' Value7 is PercentDistanceFromBackOfLast, the only Value not backed by a Thymbol
            ' field.
            Return PercentDistanceFromBackOfLast
        End Get
        Set(value As Double)
            PercentDistanceFromBackOfLast = value
        End Set
    End Property
    Public Property Parameter1 As Double
        Get
            ' Parameter1 starts the run of twenty-one Parameter wrappers, each passing straight
            ' through to one field. A number names a field only through this fixed mapping.
            Return MetalSpring
        End Get
        Set(value As Double)
            MetalSpring = value
        End Set
    End Property
    Public Property Parameter2 As Double
        Get
            Return PercentAlongDorsalProfileOfAlphaCutPosition
        End Get
        Set(value As Double)
            PercentAlongDorsalProfileOfAlphaCutPosition = value
        End Set
    End Property
    Public Property Parameter3 As Double
        Get
            Return MinThimbleClearance
        End Get
        Set(value As Double)
            MinThimbleClearance = value
        End Set
    End Property
    Public Property Parameter4 As Double
        Get
            ' Parameter4 and Parameter5 are two separate fields, one in degrees and one without
            ' the suffix. Setting one does not update the other, so code that changes the tilt has
            ' to set whichever field its reader uses, or both.
            Return TiltFromInstepGirthPlaneDegrees
        End Get
        Set(value As Double)
            TiltFromInstepGirthPlaneDegrees = value
        End Set
    End Property
    Public Property Parameter5 As Double
        Get
            Return TiltFromInstepGirthPlane
        End Get
        Set(value As Double)
            TiltFromInstepGirthPlane = value
        End Set
    End Property
    Public Property Parameter6 As Double
        Get
            Return TiltFromWedgeAngleDegrees
        End Get
        Set(value As Double)
            TiltFromWedgeAngleDegrees = value
        End Set
    End Property
    Public Property Parameter7 As Double
        Get
            ' Parameter6 and Parameter7 are separate fields; neither is computed from the other
            ' here.
            Return TiltFromWedgeAnglePerp
        End Get
        Set(value As Double)
            TiltFromWedgeAnglePerp = value
        End Set
    End Property
    Public Property Parameter8 As Double
        Get
            ' Parameter8 and Parameter9 again pair a Degrees field with a plain one, and nothing
            ' in this class keeps them in step.
            Return AlphaCutTiltFromMainPlaneDegrees
        End Get
        Set(value As Double)
            AlphaCutTiltFromMainPlaneDegrees = value
        End Set
    End Property
    Public Property Parameter9 As Double
        Get
            Return AlphaCutTiltFromMainPlane
        End Get
        Set(value As Double)
            AlphaCutTiltFromMainPlane = value
        End Set
    End Property
    Public Property Parameter10 As Double
        Get
            ' Parameter10 (a percent) and Parameter11 (a distance) are stored separately, so
            ' setting the percent does not recompute the distance.
            Return PercentDistanceOfRotationCenterFromBottom
        End Get
        Set(value As Double)
            PercentDistanceOfRotationCenterFromBottom = value
        End Set
    End Property
    Public Property Parameter11 As Double
        Get
            Return DistanceOfRotationCenterFromBottom
        End Get
        Set(value As Double)
            DistanceOfRotationCenterFromBottom = value
        End Set
    End Property
    Public Property Parameter12 As Double
        Get
            ' Parameters 12 to 16 are direct pass-throughs to the disc and spring-centre fields,
            ' with no check that sizes are positive.
            Return DiscRadius
        End Get
        Set(value As Double)
            DiscRadius = value
        End Set
    End Property
    Public Property Parameter13 As Double
        Get
            Return DistanceBetweenDiscs
        End Get
        Set(value As Double)
            DistanceBetweenDiscs = value
        End Set
    End Property
    Public Property Parameter14 As Double
        Get
            Return LateralOffsetToSpringCenter
        End Get
        Set(value As Double)
            LateralOffsetToSpringCenter = value
        End Set
    End Property
    Public Property Parameter15 As Double
        Get
            Return DiscWidth
        End Get
        Set(value As Double)
            DiscWidth = value
        End Set
    End Property
    Public Property Parameter16 As Double
        Get
            Return DiscWiggleRoom
        End Get
        Set(value As Double)
            DiscWiggleRoom = value
        End Set
    End Property
    Public Property Parameter17 As Double
        Get
            ' Parameter17, Parameter18 and Parameter19 are three separate rotation fields; none is
            ' derived from another in these wrappers.
            Return SpringPathRotationDegrees
        End Get
        Set(value As Double)
            SpringPathRotationDegrees = value
        End Set
    End Property
    Public Property Parameter18 As Double
        Get
            Return SpringPathRotation
        End Get
        Set(value As Double)
            SpringPathRotation = value
        End Set
    End Property
    Public Property Parameter19 As Double
        Get
            Return SpringPathRotationFromWedgeAngle
        End Get
        Set(value As Double)
            SpringPathRotationFromWedgeAngle = value
        End Set
    End Property
    Public Property Parameter20 As Double
        Get
            Return SpringPathOffset
        End Get
        Set(value As Double)
            SpringPathOffset = value
        End Set
    End Property
    Public Property Parameter21 As Double
        Get
            ' Parameter21 is the last of the run; there is no Parameter22.
            Return SpringPinHoleSpacing
        End Get
        Set(value As Double)
            SpringPinHoleSpacing = value
        End Set
    End Property
    Public Property Option1 As Boolean
        Get
            ' Option1 to Option5 are Boolean pass-throughs to five independent flags; setting one
            ' never changes another here.
            Return IncludeHangerPullHole
        End Get
        Set(value As Boolean)
            IncludeHangerPullHole = value
        End Set
    End Property
    Public Property Option2 As Boolean
        Get
            Return OrientFor3DPrinting
        End Get
        Set(value As Boolean)
            OrientFor3DPrinting = value
        End Set
    End Property
    Public Property Option3 As Boolean
        Get
            Return MirrorLeftRightForPrinting
        End Get
        Set(value As Boolean)
            MirrorLeftRightForPrinting = value
        End Set
    End Property
    Public Property Option4 As Boolean
        Get
            Return DetachableJoint
        End Get
        Set(value As Boolean)
            DetachableJoint = value
        End Set
    End Property
    Public Property Option5 As Boolean
        Get
            ' Setting Option5 changes only NonArticulatingLast. DetachableJoint (Option4) and the
            ' other flags keep their values.
            Return NonArticulatingLast
        End Get
        Set(value As Boolean)
            NonArticulatingLast = value
        End Set
    End Property
    ' The print sheet's values that no file declares
    Public Property ExtraValue1 As Double
    ''' <summary>
    ''' The print-sheet values from here are auto-properties. Doubles start at 0.0, strings at
    ''' Nothing, Quantity at 0 and the flags at False, until something sets them.
    ''' </summary>
    Public Property ExtraValue2 As Double
    Public Property ExtraValue3 As Double
    Public Property ExtraValue4 As Double
    ''' <summary>
    ''' ModeFactor and DefaultModeFactor are separate values, so returning ModeFactor to its default
    ''' means copying DefaultModeFactor into it.
    ''' </summary>
    Public Property ModeFactor As Double
    Public Property DefaultModeFactor As Double
    Public Property PatientName As String
    ''' <summary>
    ''' Quantity is an Integer with no lower bound here, so 0 and negative values are stored as
    ''' given.
    ''' </summary>
    Public Property Quantity As Integer
    Public Property TopCover As String
    Public Property BaseCover As String
    Public Property Symmetric As Boolean
    Public Property HeelPad As Boolean
    Public Property Engrave As Boolean
    Public Property Preview As Boolean
    ' CreateSole: the wedge patch the sole command stores on the last.
    Public Property WedgeSurface As Brep
    ' The lap's height, which the insert's measurements (Insert.CalculateLinearMeasurements) set on the last.
    Public Property LapSizeZ As Double
    ' VacuumForm: the form the vacuum form pulls onto the foot (open pipe or closed, SubD
    ' or form), its guide curves, planes and breps, its thicknesses and the sections it
    ' shows on the panel.
    ''' <summary>The last exists once it is established.</summary>
    Public Function Exists() As Boolean
        ' Exists is just Established. It says nothing about whether BL or BLS is set, and it turns
        ' True only when something sets the flag, for example Reset(True).
        Return Established
    End Function
    ''' <summary>The last is modelled as a SubD (its MakeSubD choice).</summary>
    Public Function IsSubD() As Boolean
        ' IsSubD reports the MakeSubD choice, not whether a SubD exists. HasSubD checks the SubD
        ' body itself, so IsSubD can be True while HasSubD is False.
        Return MakeSubD
    End Function
    ''' <summary>The last has a SubD body (BLSubD) to make its forms from.</summary>
    Public Function HasSubD() As Boolean
        ' Build makes the same test before doing anything: when HasSubD is False, Build returns
        ' without touching any form slot.
        Return BLSubD IsNot Nothing
    End Function
    ''' <summary>
    ''' IsOpenPipe picks between the OpenPipe and Closed slot families in Build. It starts False, so
    ''' by default Build fills a Closed slot.
    ''' </summary>
    Public Property IsOpenPipe As Boolean
    ''' <summary>
    ''' Each slot holds a SubD, its Brep and a document id. Build writes the SubD and the Brep but
    ''' not the id, which keeps whatever value a caller last stored.
    ''' </summary>
    Public Property OpenPipeSubD As SubD
    Public Property OpenPipeSubDBrep As Brep
    Public Property OpenPipeSubDID As Guid
    Public Property OpenPipeForm As SubD
    Public Property OpenPipeFormBrep As Brep
    Public Property OpenPipeFormID As Guid
    Public Property ClosedSubD As SubD
    Public Property ClosedSubDBrep As Brep
    Public Property ClosedSubDID As Guid
    Public Property ClosedForm As SubD
    Public Property ClosedFormBrep As Brep
    Public Property ClosedFormID As Guid
    ''' <summary>
    ''' OpenPipeBrep and ClosedBrep are separate from the four Brep slots Build writes, and Build
    ''' does not set them.
    ''' </summary>
    Public Property OpenPipeBrep As Brep
    Public Property ClosedBrep As Brep
    Public Property ClosedCurve As NurbsCurve
    Public Property EdgeCurve As NurbsCurve
    Public Property OpenEdgeCurve As NurbsCurve
    Public Property BottomLine As NurbsCurve
    Public Property BaseBrep As Brep
    ''' <summary>
    ''' BasePlane is a Plane structure, so the getter returns a copy; changing the Origin of the
    ''' returned value does not move the stored plane.
    ''' </summary>
    Public Property BasePlane As Plane
    ''' <summary>
    ''' Thickness and FlangeThickness are independent Doubles with no check that either is positive.
    ''' </summary>
    Public Property Thickness As Double
    Public Property FlangeThickness As Double
    ''' <summary>
    ''' The seven section curves pair by number with the seven section lengths. The lengths are not
    ''' computed from the curves here, so replacing a curve leaves its length as it was.
    ''' </summary>
    Public Property SectionCurve1 As NurbsCurve
    Public Property SectionCurve2 As NurbsCurve
    Public Property SectionCurve3 As NurbsCurve
    Public Property SectionCurve4 As NurbsCurve
    Public Property SectionCurve5 As NurbsCurve
    Public Property SectionCurve6 As NurbsCurve
    Public Property SectionCurve7 As NurbsCurve
    Public Property SectionLength1 As Double
    Public Property SectionLength2 As Double
    Public Property SectionLength3 As Double
    Public Property SectionLength4 As Double
    Public Property SectionLength5 As Double
    Public Property SectionLength6 As Double
    Public Property SectionLength7 As Double

    ''' <summary>
    ''' Makes the form the vacuum form pulls: a copy of the last's SubD body (BLSubD) in the slot
    ''' its open-pipe and SubD choices name, with its brep. A form already made is kept unless
    ''' fresh is set; without a SubD body nothing is made.
    ''' </summary>
    Public Sub Build(fresh As Boolean)
        ' Without a SubD body the method leaves every slot as it was, even when fresh is set.
        If BLSubD Is Nothing Then Exit Sub
        ' One duplicate is made up front and used by whichever branch runs. Because each call
        ' writes at most one slot and makes its own duplicate, no two slots receive the same SubD
        ' object from this method.
        Dim form As SubD = DirectCast(BLSubD.Duplicate(), SubD)
        ' Two flags choose the slot. IsOpenPipe and IsSubD both True gives OpenPipeSubD; True and
        ' False gives OpenPipeForm; False and True gives ClosedSubD; both False gives ClosedForm.
        If IsOpenPipe Then
            If IsSubD Then
                ' In a single-line If, both statements after Then belong to the condition, so the
                ' SubD and its brep are written together. When the slot is already filled and
                ' fresh is False, neither changes. Splitting the line without an If block would
                ' make the brep assignment run every time.
                If fresh OrElse OpenPipeSubD Is Nothing Then OpenPipeSubD = form : OpenPipeSubDBrep = form.ToBrep()
            Else
                ' The form branch follows the same keep-unless-fresh rule for OpenPipeForm and its
                ' brep.
                If fresh OrElse OpenPipeForm Is Nothing Then OpenPipeForm = form : OpenPipeFormBrep = form.ToBrep()
            End If
        Else
            If IsSubD Then
                ' ClosedSubD and ClosedSubDBrep follow the same rule, written only when fresh is
                ' set or the slot is empty.
                If fresh OrElse ClosedSubD Is Nothing Then ClosedSubD = form : ClosedSubDBrep = form.ToBrep()
            Else
                ' Each branch calls ToBrep only when it writes, so a slot that is kept also keeps
                ' its earlier brep.
                If fresh OrElse ClosedForm Is Nothing Then ClosedForm = form : ClosedFormBrep = form.ToBrep()
            End If
        End If
    End Sub
    ' New build
    ''' <summary>
    ''' Brings back the last's values from the copy the plug-in keeps (LastActiveBackup, cloned when
    ''' a new build starts) unless keepCurrent: RunBrariRexBuild reloads the stored data of a part it
    ''' rebuilds when the caller does not keep the values.
    ''' </summary>
    Friend Sub LoadStoredData(keepCurrent As Boolean)
        ' With keepCurrent False, the values come from the plug-in instance's LastActiveBackup
        ' through Create. With keepCurrent True nothing happens and the current values stand.
        If Not keepCurrent Then Create(BrariRex.BrariRexPlugIn.Instance.LastActiveBackup)
    End Sub
    ' The drawing-type settings of SetDefaultLastGeneralStyleParameters (Last.SetDefaultGeneralStyleParameters.vb).
    Public Property LMarkDetailsMeasureElevationTextPosition As enumVerticalTextPosition
    ''' <summary>
    ''' Each enumVerticalTextPosition setting pairs with an Offset Double. The two are stored
    ''' separately and start at the enum's zero value and 0.0.
    ''' </summary>
    Public Property LMarkDetailsMeasureElevationTextPositionOffset As Double
    Public Property LMarkDetailsMeasureElevationValueTextPosition As enumVerticalTextPosition
    Public Property LMarkDetailsMeasureElevationValueTextPositionOffset As Double
    Public Property LDimEditInteriorTextPosition As enumVerticalTextPosition
    Public Property LDimEditInteriorTextPositionOffset As Double
    Public Property LMarkLengthTextPosition As enumVerticalTextPosition
    Public Property LMarkLengthTextPositionOffset As Double
    ''' <summary>
    ''' The enum settings from here start at each enum's zero value until set.
    ''' </summary>
    Public Property LEnumWorksLandSuitChange As eEnumWorksLandSuitChange
    Public Property LEnumSuitChangeSubType_DRCType As eEnumSuitChangeSubTypeDRCType
    Public Property LEnumThreeView As eEnumSlipType_3Dview
    Public Property LEnumThreeViewStyle As eEnumSlipType_3DviewStyle
    Public Property LEnumNotatedComment As eEnumNotatedComment
    Public Property LEnumShowInputDimension As eEnumSlipType_ShowInputDimension
    Public Property LEnumNotatedShowDefault As eEnumSlipType_NotatedShowDefault
    Public Property LEnumNotatedShowSecond As eEnumSlipType_NotatedShowSecond
    Public Property LEnumNotatedUnit As eEnumSlipType_NotatedUnit
    ''' <summary>
    ''' CurrentCADTitle is what DotSuitRead writes and Last_ForAllCADTitle reads back.
    ''' </summary>
    Public Property CurrentCADTitle As enumCADTitle

    ''' <summary>The plug-in's settings, where the last used drawing type is kept.</summary>
    Private ReadOnly Property MySet As My.MySettings
        Get
            ' My.Settings is the project's single settings object, so every last reads and writes
            ' the same LastCADTitle. This property only gives it a shorter name.
            Return My.Settings
        End Get
    End Property

    ''' <summary>
    ''' Reads a drawing type by its name into CurrentCADTitle; a name that is no drawing type leaves
    ''' it NONE. With remember, the name is kept as the last used one.
    ''' </summary>
    Public Sub DotSuitRead(title As String, remember As Boolean)
        ' read is declared without a value and filled by TryParse, whose generic type is inferred
        ' from read as enumCADTitle.
        Dim read As enumCADTitle
        ' TryParse matches member names exactly as written, so "arch" does not match ARCH, and it
        ' also accepts a numeric string such as "3" even when no member has that value. On
        ' failure, read is set to NONE explicitly rather than left at the zero value TryParse
        ' leaves.
        If Not [Enum].TryParse(title, read) Then read = enumCADTitle.NONE
        CurrentCADTitle = read
        ' The raw title is stored, not the parsed value, so with remember set an unknown name is
        ' remembered as typed even though CurrentCADTitle becomes NONE. This method only assigns
        ' the setting and does not call Save.
        If remember Then MySet.LastCADTitle = title
    End Sub

    ''' <summary>The settings common to every drawing type: the current type becomes the last used one.</summary>
    Public Sub Last_ForAllCADTitle()
        ' ToString on a defined value gives its member name, which TryParse reads back to the same
        ' value. CurrentCADTitle therefore stays the same and only the remembered name is
        ' refreshed.
        DotSuitRead(CurrentCADTitle.ToString(), True)
    End Sub

    ''' <summary>As Last_ForAllCADTitle, for the ARCH drawing type.</summary>
    Public Sub Last_ForAllCADTitle_ARCH()
        ' This sets CurrentCADTitle to ARCH and remembers "ARCH", whatever the current type was.
        DotSuitRead(enumCADTitle.ARCH.ToString(), True)
    End Sub
    ' What SaveDocumentObjects, ImportDimensions and ApplyLayerSettings (Last.DocumentObjects.vb) read and
    ' write. The ids of its 42 parts, the last's geometry that has a document id, in declaration order.
    Public Property Part01Id As Guid
        Get
            ' Part01Id to Part42Id pass straight through to the parts' id fields in a fixed order.
            ' Code that refers to parts by number depends on that order, so reordering these would
            ' change which object each number names.
            Return CHmAID
        End Get
        Set(value As Guid)
            CHmAID = value
        End Set
    End Property
    Public Property Part02Id As Guid
        Get
            Return CHlAID
        End Get
        Set(value As Guid)
            CHlAID = value
        End Set
    End Property
    Public Property Part03Id As Guid
        Get
            Return CAmAID
        End Get
        Set(value As Guid)
            CAmAID = value
        End Set
    End Property
    Public Property Part04Id As Guid
        Get
            Return CAlAID
        End Get
        Set(value As Guid)
            CAlAID = value
        End Set
    End Property
    ''' <summary>
    ''' Part05Id is CLbID, the same field as OutlineId.
    ''' </summary>
    Public Property Part05Id As Guid
        Get
            Return CLbID
        End Get
        Set(value As Guid)
            CLbID = value
        End Set
    End Property
    Public Property Part06Id As Guid
        Get
            Return CLbmID
        End Get
        Set(value As Guid)
            CLbmID = value
        End Set
    End Property
    Public Property Part07Id As Guid
        Get
            Return CLblID
        End Get
        Set(value As Guid)
            CLblID = value
        End Set
    End Property
    Public Property Part08Id As Guid
        Get
            Return CLbfID
        End Get
        Set(value As Guid)
            CLbfID = value
        End Set
    End Property
    Public Property Part09Id As Guid
        Get
            Return CLtID
        End Get
        Set(value As Guid)
            CLtID = value
        End Set
    End Property
    Public Property Part10Id As Guid
        Get
            Return CDpID
        End Get
        Set(value As Guid)
            CDpID = value
        End Set
    End Property
    ''' <summary>
    ''' Part11Id is the extension id, a field separate from Part10Id's CDpID.
    ''' </summary>
    Public Property Part11Id As Guid
        Get
            Return CDpExtensionID
        End Get
        Set(value As Guid)
            CDpExtensionID = value
        End Set
    End Property
    Public Property Part12Id As Guid
        Get
            Return CHbID
        End Get
        Set(value As Guid)
            CHbID = value
        End Set
    End Property
    Public Property Part13Id As Guid
        Get
            Return CHpID
        End Get
        Set(value As Guid)
            CHpID = value
        End Set
    End Property
    Public Property Part14Id As Guid
        Get
            Return CHmID
        End Get
        Set(value As Guid)
            CHmID = value
        End Set
    End Property
    Public Property Part15Id As Guid
        Get
            Return CHlID
        End Get
        Set(value As Guid)
            CHlID = value
        End Set
    End Property
    Public Property Part16Id As Guid
        Get
            Return CAmID
        End Get
        Set(value As Guid)
            CAmID = value
        End Set
    End Property
    Public Property Part17Id As Guid
        Get
            Return CAlID
        End Get
        Set(value As Guid)
            CAlID = value
        End Set
    End Property
    Public Property Part18Id As Guid
        Get
            Return CBGID
        End Get
        Set(value As Guid)
            CBGID = value
        End Set
    End Property
    ''' <summary>
    ''' Several ids from here come in pairs, one field ending ID and one ending pID (CBGID and
    ''' CBGpID, CIGID and CIGpID). They are stored separately, so setting one leaves its partner as
    ''' it was.
    ''' </summary>
    Public Property Part19Id As Guid
        Get
            Return CBGpID
        End Get
        Set(value As Guid)
            CBGpID = value
        End Set
    End Property
    Public Property Part20Id As Guid
        Get
            Return CLHGID
        End Get
        Set(value As Guid)
            CLHGID = value
        End Set
    End Property
    Public Property Part21Id As Guid
        Get
            Return CSHGID
        End Get
        Set(value As Guid)
            CSHGID = value
        End Set
    End Property
    Public Property Part22Id As Guid
        Get
            Return CAGID
        End Get
        Set(value As Guid)
            CAGID = value
        End Set
    End Property
    Public Property Part23Id As Guid
        Get
            Return CIGID
        End Get
        Set(value As Guid)
            CIGID = value
        End Set
    End Property
    Public Property Part24Id As Guid
        Get
            Return CIGpID
        End Get
        Set(value As Guid)
            CIGpID = value
        End Set
    End Property
    Public Property Part25Id As Guid
        Get
            Return CWGID
        End Get
        Set(value As Guid)
            CWGID = value
        End Set
    End Property
    Public Property Part26Id As Guid
        Get
            Return CWGpID
        End Get
        Set(value As Guid)
            CWGpID = value
        End Set
    End Property
    Public Property Part27Id As Guid
        Get
            Return CW2GID
        End Get
        Set(value As Guid)
            CW2GID = value
        End Set
    End Property
    Public Property Part28Id As Guid
        Get
            Return CW2GpID
        End Get
        Set(value As Guid)
            CW2GpID = value
        End Set
    End Property
    Public Property Part29Id As Guid
        Get
            Return CHGID
        End Get
        Set(value As Guid)
            CHGID = value
        End Set
    End Property
    Public Property Part30Id As Guid
        Get
            Return CHGpID
        End Get
        Set(value As Guid)
            CHGpID = value
        End Set
    End Property
    Public Property Part31Id As Guid
        Get
            Return CA1GID
        End Get
        Set(value As Guid)
            CA1GID = value
        End Set
    End Property
    Public Property Part32Id As Guid
        Get
            Return CA1GpID
        End Get
        Set(value As Guid)
            CA1GpID = value
        End Set
    End Property
    Public Property Part33Id As Guid
        Get
            Return CA2GID
        End Get
        Set(value As Guid)
            CA2GID = value
        End Set
    End Property
    Public Property Part34Id As Guid
        Get
            Return CA2GpID
        End Get
        Set(value As Guid)
            CA2GpID = value
        End Set
    End Property
    Public Property Part35Id As Guid
        Get
            Return C1CID
        End Get
        Set(value As Guid)
            C1CID = value
        End Set
    End Property
    Public Property Part36Id As Guid
        Get
            Return CLBWID
        End Get
        Set(value As Guid)
            CLBWID = value
        End Set
    End Property
    Public Property Part37Id As Guid
        Get
            Return CLTWID
        End Get
        Set(value As Guid)
            CLTWID = value
        End Set
    End Property
    Public Property Part38Id As Guid
        Get
            Return C1CmID
        End Get
        Set(value As Guid)
            C1CmID = value
        End Set
    End Property
    Public Property Part39Id As Guid
        Get
            Return C1ClID
        End Get
        Set(value As Guid)
            C1ClID = value
        End Set
    End Property
    Public Property Part40Id As Guid
        Get
            Return CLTWmID
        End Get
        Set(value As Guid)
            CLTWmID = value
        End Set
    End Property
    Public Property Part41Id As Guid
        Get
            Return CLTWlID
        End Get
        Set(value As Guid)
            CLTWlID = value
        End Set
    End Property
    Public Property Part42Id As Guid
        Get
            ' Part42Id, the last of the run, is CLBWmID.
            Return CLBWmID
        End Get
        Set(value As Guid)
            CLBWmID = value
        End Set
    End Property
    ''' <summary>
    ''' Part28Alternate and Part35Variant hold geometry objects, not ids, and start as Nothing;
    ''' setting them does not change Part28Id or Part35Id.
    ''' </summary>
    Public Property Part28Alternate As GeometryBase
    Public Property Part35Variant As GeometryBase
    ''' <summary>
    ''' The flags from here start False, and no member of this class reads them.
    ''' </summary>
    Public Property HasExtraPart As Boolean
    Public Property IsSecondVariant As Boolean
    Public Property IsRevised As Boolean
    Public Property KeepInDocument As Boolean
    ''' <summary>
    ''' ConstructionCurves starts as Nothing, not an empty list, so calling Add on it before a list
    ''' is assigned throws.
    ''' </summary>
    Public Property ConstructionCurves As List(Of NurbsCurve)
    Public Property AxisCurve As Curve
    Public Property CutterBrep As Brep
    ''' <summary>
    ''' Each brep or SubD slot from here has its own Guid, and some ids also have a text copy
    ''' (ConvertedBrepIdText, OldSubDIdText). Setting a Guid does not update its text copy, nor the
    ''' reverse.
    ''' </summary>
    Public Property LastBrepId As Guid
    Public Property LastBrep2 As Brep
    Public Property LastBrep2Id As Guid
    Public Property RevisedBrep As Brep
    Public Property RevisedBrepId As Guid
    Public Property RevisedBrep2 As Brep
    Public Property RevisedBrep2Id As Guid
    Public Property OldBrepId As Guid
    Public Property OldBrep2Id As Guid
    Public Property LastSubD2 As SubD
    Public Property ConvertedBrep As Brep
    Public Property ConvertedBrepId As Guid
    Public Property ConvertedBrepIdText As String
    Public Property ConvertedBrep2 As Brep
    Public Property ConvertedBrep2Id As Guid
    Public Property ConvertedBrep2IdText As String
    Public Property OldSubDId As Guid
    Public Property OldSubDIdText As String
    Public Property OldSubD2Id As Guid
    Public Property OldSubD2IdText As String
    Public Property RevisedSubD As SubD
    Public Property RevisedSubDId As Guid
    Public Property RevisedSubD2 As SubD
    Public Property RevisedSubD2Id As Guid
    ''' <summary>
    ''' Each of the twelve dimensions keeps an id and a value side by side; changing a value does
    ''' not edit the dimension object in the document.
    ''' </summary>
    Public Property Dimension1Id As Guid
    Public Property Dimension1Value As Double
    Public Property Dimension2Id As Guid
    Public Property Dimension2Value As Double
    Public Property Dimension3Id As Guid
    Public Property Dimension3Value As Double
    Public Property Dimension4Id As Guid
    Public Property Dimension4Value As Double
    Public Property Dimension5Id As Guid
    Public Property Dimension5Value As Double
    Public Property Dimension6Id As Guid
    Public Property Dimension6Value As Double
    Public Property Dimension7Id As Guid
    Public Property Dimension7Value As Double
    Public Property Dimension8Id As Guid
    Public Property Dimension8Value As Double
    Public Property Dimension9Id As Guid
    Public Property Dimension9Value As Double
    Public Property Dimension10Id As Guid
    Public Property Dimension10Value As Double
    Public Property Dimension11Id As Guid
    Public Property Dimension11Value As Double
    Public Property Dimension12Id As Guid
    Public Property Dimension12Value As Double

    ''' <summary>Locks or unlocks the layer of the last's part of the same number (its document object's layer).</summary>
    Private Sub ApplyPartLayer(doc As RhinoDoc, partId As Guid, locked As Boolean)
        ' Find returns Nothing when doc holds no object under partId, and the method then returns
        ' without changing any layer.
        Dim obj As RhinoObject = doc.Objects.Find(partId)
        If obj Is Nothing Then Return
        ' The layer is taken from the object's attributes, so the lock applies to whatever layer
        ' the object is on now, and every other object on that layer is locked or unlocked with
        ' it.
        Dim layer As Layer = doc.Layers(obj.Attributes.LayerIndex)
        layer.IsLocked = locked
        ' CommitChanges pushes the changed lock state back to the document's layer table.
        layer.CommitChanges()
    End Sub
    Public Sub ApplyLayer01(doc As RhinoDoc, locked As Boolean)
        ' ApplyLayer01 to ApplyLayer22 each pass the Part id of the same number, so the number in
        ' a method's name is the part number.
        ApplyPartLayer(doc, Part01Id, locked)
    End Sub
    Public Sub ApplyLayer02(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part02Id, locked)
    End Sub
    Public Sub ApplyLayer03(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part03Id, locked)
    End Sub
    Public Sub ApplyLayer04(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part04Id, locked)
    End Sub
    Public Sub ApplyLayer05(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part05Id, locked)
    End Sub
    Public Sub ApplyLayer06(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part06Id, locked)
    End Sub
    Public Sub ApplyLayer07(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part07Id, locked)
    End Sub
    Public Sub ApplyLayer08(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part08Id, locked)
    End Sub
    Public Sub ApplyLayer09(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part09Id, locked)
    End Sub
    Public Sub ApplyLayer10(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part10Id, locked)
    End Sub
    Public Sub ApplyLayer11(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part11Id, locked)
    End Sub
    Public Sub ApplyLayer12(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part12Id, locked)
    End Sub
    Public Sub ApplyLayer13(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part13Id, locked)
    End Sub
    Public Sub ApplyLayer14(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part14Id, locked)
    End Sub
    Public Sub ApplyLayer15(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part15Id, locked)
    End Sub
    Public Sub ApplyLayer16(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part16Id, locked)
    End Sub
    Public Sub ApplyLayer17(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part17Id, locked)
    End Sub
    Public Sub ApplyLayer18(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part18Id, locked)
    End Sub
    Public Sub ApplyLayer19(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part19Id, locked)
    End Sub
    Public Sub ApplyLayer20(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part20Id, locked)
    End Sub
    Public Sub ApplyLayer21(doc As RhinoDoc, locked As Boolean)
        ApplyPartLayer(doc, Part21Id, locked)
    End Sub
    Public Sub ApplyLayer22(doc As RhinoDoc, locked As Boolean)
        ' ApplyLayer22 locks or unlocks the layer of Part22Id.
        ApplyPartLayer(doc, Part22Id, locked)
    End Sub
    ' The construction planes and points RestoreFromDocument (Last.RestoreFromDocument.vb) moves with the
    ' last, the copies it takes of the planes, and the steps it restores the last's place by.
    Friend Property Pt0 As Plane
    ''' <summary>
    ''' The construction planes are Friend Plane auto-properties. Plane is a structure, so changing
    ''' a returned plane's Origin or axes has no effect until the plane is assigned back.
    ''' </summary>
    Friend Property PtL As Plane
    Friend Property PtH As Plane
    Friend Property PtB As Plane
    Friend Property PtG As Plane
    Friend Property PtIL As Plane
    Friend Property PtIH As Plane
    Friend Property PtOL As Plane
    Friend Property PtOH As Plane
    Friend Property PtDL As Plane
    Friend Property PtDH As Plane
    Friend Property PtZL As Plane
    Friend Property PtLH As Plane
    Friend Property PtRS3 As Plane
    Friend Property PtBelt As Plane
    Friend Property PtOD As Plane
    Friend Property PtCutter As Plane
    Private _L, _H, _B, _G, _IL, _IH, _OL, _OH, _DL, _DH, _ZL, _LH, _RS3, _Belt, _OD, _Cutter As Plane
    ''' <summary>
    ''' Pt1 to Pt12 and PtA, PtB1, PtC are Point3d structures that start at (0,0,0) until set.
    ''' </summary>
    Friend Property Pt1 As Point3d
    Friend Property Pt2 As Point3d
    Friend Property Pt3 As Point3d
    Friend Property Pt4 As Point3d
    Friend Property Pt5 As Point3d
    Friend Property Pt6 As Point3d
    Friend Property Pt7 As Point3d
    Friend Property Pt8 As Point3d
    Friend Property Pt9 As Point3d
    Friend Property Pt10 As Point3d
    Friend Property Pt11 As Point3d
    Friend Property Pt12 As Point3d
    Friend Property PtA As Point3d
    ''' <summary>
    ''' PtB1 is a point held apart from the plane PtB; setting one does not affect the other.
    ''' </summary>
    Friend Property PtB1 As Point3d
    Friend Property PtC As Point3d

    ''' <summary>
    ''' Whether a previous construction of this last stands in the document: its solid's object is
    ''' found under its stored id.
    ''' </summary>
    Friend Function EvaluateAndRestorePreviousConstruction(doc As RhinoDoc) As Boolean
        ' The result depends only on whether doc.Objects.Find locates BLSID in the given document;
        ' a solid that has been replaced under another id gives False.
        Return doc.Objects.Find(BLSID) IsNot Nothing
    End Function

    ''' <summary>The document object of this last's solid, on its own layer, in the active document.</summary>
    Friend Function SeparateObjectByLayer() As RhinoObject
        ' Unlike EvaluateAndRestorePreviousConstruction, this looks in RhinoDoc.ActiveDoc rather
        ' than in a document passed in, and it returns Nothing when the solid is not found there.
        Return RhinoDoc.ActiveDoc.Objects.Find(BLSID)
    End Function
    ' The build buttons
    ' Whether the last is separated from its bottom, as the bottom's commit (Bottom.CommitObject.vb) reads it.
    Public Property IsSeparated As Boolean
    ' What BakeGeometry and UpdateDimensions (Last.BakeGeometry.vb) read and write: the sketch
    ' curves the drawing adds to the document (Last_...), the ids the document gives them back,
    ' the sketch's switches and names, and the heights, levels and tilts that UpdateDimensions
    ' moves.
    Public Property Ac_Script_Kind As Integer
    ''' <summary>
    ''' The sketch members here are plain auto-properties. Most Last_ curves pair with a Guid
    ''' property named without the prefix (Last_Lrc with Lrc, Last_Hinge_h with Hinge_h), one
    ''' holding the curve and the other an id; storing one does not set the other.
    ''' </summary>
    Public Property Ac_Script_Name_New As String
    Public Property BackAngle As Double
    Public Property BaseHeight As Double
    Public Property BaseLevel As Double
    Public Property BlendHeight As Double
    Public Property BlendLevel As Double
    Public Property BlendRatio As Double
    ''' <summary>
    ''' Chair_Tri_Str_G and the Sketch_ lists start as Nothing, not empty lists, so a list must be
    ''' assigned before curves are added.
    ''' </summary>
    Public Property Chair_Tri_Str_G As List(Of Curve)
    ''' <summary>
    ''' rf_type is read by Con_index, so when used that way Con_index has to stay between 0 and
    ''' rf_type.Count - 1.
    ''' </summary>
    Public Property Con_index As Integer
    Public Property Confirm As Boolean
    Public Property CurveTilt As Double
    Public Property Footrest_New_index As Boolean
    Public Property FrontAngle As Double
    Public Property FrontTilt As Double
    Public Property Front_back As Guid
    Public Property GuideWidth As Double
    Public Property Hinge_h As Guid
    Public Property Last_Front_back As Curve
    Public Property Last_Hinge_h As Curve
    Public Property Last_LD As Curve
    Public Property Last_Ldh As Curve
    Public Property Last_Lgc As Curve
    Public Property Last_Lrc As Curve
    Public Property Last_Lrc_text As Curve
    Public Property Last_Ls_arm As Curve
    Public Property Last_Lsl As Curve
    Public Property Last_Lslg As Curve
    Public Property Last_Lsp1 As Curve
    Public Property Last_Lsp2 As Curve
    Public Property Last_Lsrc As Curve
    Public Property Last_Lsrg As Curve
    Public Property Last_Lst_gc As Curve
    Public Property Last_Lst_gc_R As Curve
    Public Property Last_Modify_Mirror_Base_Crv As Curve
    Public Property Last_NLr_cushion_h As Curve
    Public Property Last_NLr_support_line_1 As Curve
    Public Property Last_Rdh As Curve
    Public Property Last_Rear_S_Guid As Curve
    Public Property Last_Rear_S_back_D As Curve
    Public Property Last_Rear_back As Curve
    Public Property Last_Rear_back_D As Curve
    Public Property Last_Rear_lower As Curve
    Public Property Last_Rear_rap_l As Curve
    Public Property Last_Rear_up_line As Curve
    Public Property Last_Rest_back As Curve
    Public Property Last_Rest_lower As Curve
    Public Property Last_Rest_rap As Curve
    Public Property Last_Rest_up_line As Curve
    Public Property Last_S_Screen_Line As Curve
    Public Property Last_Seat_S_back_D As Curve
    Public Property Last_Seat_back As Curve
    Public Property Last_Seat_back_D As Curve
    Public Property Last_Seat_rap As Curve
    Public Property Last_Seat_upper As Curve
    Public Property Last_Sketch_Base As Curve
    Public Property Last_Str_2 As Curve
    Public Property Last_Upper_h As Curve
    Public Property Last_cr_text As Curve
    ''' <summary>
    ''' Last_modify_mirror_yn is a Boolean switch despite its Last_ prefix.
    ''' </summary>
    Public Property Last_modify_mirror_yn As Boolean
    Public Property Last_off As Double
    Public Property Last_stl As Curve
    Public Property Last_stl_2 As Curve
    Public Property Last_str As Curve
    Public Property Ldh As Guid
    Public Property Lgc As Guid
    ''' <summary>
    ''' LowerY1 to LowerY4 and UpperY1 to UpperY4 are eight separate values, with no ordering kept
    ''' between them.
    ''' </summary>
    Public Property LowerY1 As Double
    Public Property LowerY2 As Double
    Public Property LowerY3 As Double
    Public Property LowerY4 As Double
    Public Property Lrc As Guid
    Public Property Lrc_text As Guid
    Public Property Ls_arm As Guid
    Public Property Lsl As Guid
    Public Property Lslg As Guid
    Public Property Lsp1 As Guid
    Public Property Lsp2 As Guid
    Public Property Lsrc As Guid
    Public Property Lsrg As Guid
    Public Property Lst_gc As Guid
    Public Property Lst_gc_R As Guid
    ''' <summary>
    ''' MidHeight, TopHeight and BaseHeight are independent, so nothing here keeps BaseHeight ≤
    ''' MidHeight ≤ TopHeight.
    ''' </summary>
    Public Property MidHeight As Double
    Public Property Modify_Mirror_Base As Guid
    Public Property NLr_cushion_h As Guid
    Public Property NLr_support_line_1 As Guid
    ''' <summary>
    ''' NewOff and Last_off are two separate offset values; setting one leaves the other unchanged.
    ''' </summary>
    Public Property NewOff As Double
    Public Property Pc_Name As String
    Public Property Rdh As Guid
    Public Property RearTilt As Double
    Public Property Rear_S_back_D As Guid
    Public Property Rear_S_guide As Guid
    Public Property Rear_back As Guid
    Public Property Rear_back_D As Guid
    Public Property Rear_lower As Guid
    Public Property Rear_plus As Boolean
    Public Property Rear_rap_l As Guid
    Public Property Rear_thick_merge As Boolean
    Public Property Rear_up_line As Guid
    Public Property Rest_back As Guid
    Public Property Rest_lower As Guid
    Public Property Rest_rap As Guid
    Public Property Rest_up_line As Guid
    Public Property S_Screen_Line As Guid
    ''' <summary>
    ''' SeatAngle and BackAngle sit beside the UseSeatAngle and UseBackAngle switches; setting an
    ''' angle does not turn its switch on.
    ''' </summary>
    Public Property SeatAngle As Double
    Public Property SeatTilt As Double
    Public Property Seat_S_back_D As Guid
    Public Property Seat_back As Guid
    Public Property Seat_back_D As Guid
    Public Property Seat_rap As Guid
    Public Property Seat_upper As Guid
    ''' <summary>
    ''' SectionPlane7 is a Plane structure and holds the default plane until set.
    ''' </summary>
    Public Property SectionPlane7 As Plane
    Public Property Sketch_Base As List(Of Curve)
    Public Property Sketch_Front As List(Of Curve)
    Public Property Sketch_Rear As List(Of Curve)
    Public Property Sketch_Seat As List(Of Curve)
    Public Property Sketch_Upper As List(Of Curve)
    Public Property Stool_Con_Index As Integer
    Public Property TopHeight As Double
    Public Property TopLevel As Double
    Public Property UpperY1 As Double
    Public Property UpperY2 As Double
    Public Property UpperY3 As Double
    Public Property UpperY4 As Double
    Public Property Upper_h As Guid
    Public Property UseBackAngle As Boolean
    Public Property UseSeatAngle As Boolean
    Public Property [_text] As Curve
    Public Property add_chstr As Boolean
    Public Property cr_text As Curve
    Public Property lcc As Guid
    Public Property lcd As Guid
    Public Property lct As Guid
    Public Property rc_text As Curve
    Public Property rz As Integer
    Public Property sd_text As Curve
    Public Property stl_2 As Guid
    Public Property str_2 As Guid
    ''' <summary>
    ''' type_Interlocking is an Integer with no range check here.
    ''' </summary>
    Public Property type_Interlocking As Integer
    Public Property LD As Guid
    ''' <summary>
    ''' str is a Guid, the id partner of the Last_str curve.
    ''' </summary>
    Public Property str As Guid
    ''' <summary>
    ''' The id of the sketch's stl curve. BakeGeometry wrote it to stl, which in this class is the
    ''' last's STl measurement (a Double; VB names ignore case), so it is kept under this name.
    ''' </summary>
    Public Property stlId As Guid
    ''' <summary>The footrest type of each configuration, indexed by Con_index.</summary>
    Public Property rf_type As New List(Of Integer)
    ''' <summary>The ids of each part's triangle stretcher curve once added to the document.</summary>
    Public Property lst As New List(Of LastSketchPartIds)
    ''' <summary>Each part's triangle stretcher curve, in the order of lst.</summary>
    Public Property Last_lst As New List(Of LastSketchPartCurves)

    ''' <summary>
    ''' The document settings that hold the attribute sets of the sketch's layers: those of the
    ''' active design. The unit system is the one the caller works in; the settings do not
    ''' change with it.
    ''' </summary>
    Friend Function GetStorageDocumentSettings(unitSystem As UnitSystem) As DocumentSettings
        ' The unitSystem argument plays no part in the result. Every call returns the plug-in
        ' instance's CurrentDocumentSettings, so calls with different units get the same object.
        Return BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings
    End Function

    ''' <summary>
    ''' Whether model-space distances change with the unit system: True for every unit system
    ''' but millimetres, the one the sketch's sizes are given in.
    ''' </summary>
    Friend Function ModelSpace_Dis_Change(unitSystem As UnitSystem) As Boolean
        ' Inches, Feet or Meters give True; only Millimeters gives False.
        Return unitSystem <> UnitSystem.Millimeters
    End Function

    ''' <summary>
    ''' The factor that turns a height change into a tilt change at the given angle (degrees):
    ''' the tangent of the angle. At zero degrees it is zero.
    ''' </summary>
    Friend Function AngleFactor(angle As Double) As Double
        ' Degrees are converted to radians first. For example, 45 gives about 1.0
        ' (0.9999999999999999 in floating point), 30 gives about 0.577, and −30 gives about
        ' −0.577. Near 90 the result grows very large; exactly 90 gives about 1.6e16 rather than
        ' infinity because π/2 is not exact.
        Return Math.Tan(angle * Math.PI / 180.0)
    End Function
    ' What ApplyLinearDimensions, ApplyLinearDimensionsAlt and ApplyAllDimensions (Last.ApplyLinearDimensions.vb)
    ' read back from the drawn dimensions: each dimension, its document id and the value taken from
    ' it, the start, end and centre positions, the optional planes and arcs, and the grid cell
    ' (ExtraLayer row, ExtraShow column) the extra radius is read from.
    Public Property Geo_EndX_LinearDimension As LinearDimension
    ''' <summary>
    ''' Each dimension here comes as a set of members: the dimension object, its document id and,
    ''' where present, the value read from it. The object and id are stored separately, so updating
    ''' one does not update the other.
    ''' </summary>
    Public Property Geo_EndX_LinearDimensionID As Guid
    Public Property EndPositionX As Double
    Public Property Geo_EndY_LinearDimension As LinearDimension
    Public Property Geo_EndY_LinearDimensionID As Guid
    Public Property EndPositionY As Double
    ''' <summary>
    ''' The start, end and centre positions are plain Doubles, and nothing here forces the centre to
    ''' lie between start and end.
    ''' </summary>
    Public Property CenterPositionX As Double
    Public Property StartPositionX As Double
    Public Property CenterPositionY As Double
    Public Property StartPositionY As Double
    Public Property DimensionFactorA As Double
    Public Property DimensionFactorB As Double
    Public Property Geo_StartX_LinearDimension As LinearDimension
    Public Property Geo_StartX_LinearDimensionID As Guid
    Public Property Geo_StartY_LinearDimension As LinearDimension
    Public Property Geo_StartY_LinearDimensionID As Guid
    Public Property Rep_Arc1Length_LinearDimension As LinearDimension
    Public Property Rep_Arc1Length_LinearDimensionID As Guid
    Public Property Rep_Arc1Length_LinearDimensionLength As Double
    Public Property Rep_Arc1Width_LinearDimension As LinearDimension
    Public Property Rep_Arc1Width_LinearDimensionID As Guid
    Public Property Rep_Arc1Width_LinearDimensionLength As Double
    ''' <summary>
    ''' The Arc1 depth and the two position percents have no dimension object of their own; they are
    ''' plain values.
    ''' </summary>
    Public Property Rep_Arc1Depth_Length As Double
    Public Property Rep_Arc1Depth_PositionPercent As Double
    Public Property Rep_Arc1Height_PositionPercent As Double
    Public Property Rep_Arc1Thick_LinearDimension As LinearDimension
    Public Property Rep_Arc1Thick_LinearDimensionID As Guid
    Public Property Rep_Arc1Thick_LinearDimensionLength As Double
    Public Property Rep_Arc2Length_LinearDimension As LinearDimension
    Public Property Rep_Arc2Length_LinearDimensionID As Guid
    Public Property Rep_Arc2Length_LinearDimensionLength As Double
    Public Property Rep_Arc2Width_LinearDimension As LinearDimension
    Public Property Rep_Arc2Width_LinearDimensionID As Guid
    Public Property Rep_Arc2Width_LinearDimensionLength As Double
    Public Property Rep_Arc2Thick_LinearDimension As LinearDimension
    Public Property Rep_Arc2Thick_LinearDimensionID As Guid
    Public Property Rep_Arc2Thick_LinearDimensionLength As Double
    Public Property Rep_Morph1Length_LinearDimension As LinearDimension
    Public Property Rep_Morph1Length_LinearDimensionID As Guid
    Public Property Rep_Morph1Length_LinearDimensionLength As Double
    Public Property Rep_Morph1Width_LinearDimension As LinearDimension
    Public Property Rep_Morph1Width_LinearDimensionID As Guid
    Public Property Rep_Morph1Width_LinearDimensionLength As Double
    Public Property Rep_Morph1Thick_LinearDimension As LinearDimension
    Public Property Rep_Morph1Thick_LinearDimensionID As Guid
    Public Property Rep_Morph1Thick_LinearDimensionLength As Double
    Public Property Rep_Morph2Length_LinearDimension As LinearDimension
    Public Property Rep_Morph2Length_LinearDimensionID As Guid
    Public Property Rep_Morph2Length_LinearDimensionLength As Double
    Public Property Rep_Morph2Width_LinearDimension As LinearDimension
    Public Property Rep_Morph2Width_LinearDimensionID As Guid
    Public Property Rep_Morph2Width_LinearDimensionLength As Double
    Public Property Rep_Morph2Thick_LinearDimension As LinearDimension
    Public Property Rep_Morph2Thick_LinearDimensionID As Guid
    Public Property Rep_Morph2Thick_LinearDimensionLength As Double
    ''' <summary>
    ''' HasExtraPlane, like HasPlane, HasSidePlane and HasExtraArc, is a flag stored apart from the
    ''' dimensions it goes with, so setting a dimension does not set its flag.
    ''' </summary>
    Public Property HasExtraPlane As Boolean
    Public Property Rep_ExtraLength_LinearDimension As LinearDimension
    Public Property Rep_ExtraLength_LinearDimensionID As Guid
    Public Property Rep_ExtraLength_LinearDimensionLength As Double
    Public Property Geo_Morph1Length_LinearDimension As LinearDimension
    Public Property Geo_Morph1Length_LinearDimensionID As Guid
    Public Property Geo_Morph1Length_LinearDimensionLength As Double
    Public Property Geo_Morph2Length_LinearDimension As LinearDimension
    Public Property Geo_Morph2Length_LinearDimensionID As Guid
    Public Property Geo_Morph2Length_LinearDimensionLength As Double
    Public Property Geo_Morph4Length_LinearDimension As LinearDimension
    Public Property Geo_Morph4Length_LinearDimensionID As Guid
    Public Property Geo_Morph4Length_LinearDimensionLength As Double
    Public Property Geo_Morph3Length_LinearDimension As LinearDimension
    Public Property Geo_Morph3Length_LinearDimensionID As Guid
    Public Property Geo_Morph3Length_LinearDimensionLength As Double
    Public Property Geo_CenterX_LinearDimension As LinearDimension
    Public Property Geo_CenterX_LinearDimensionID As Guid
    Public Property Geo_CenterY_LinearDimension As LinearDimension
    Public Property Geo_CenterY_LinearDimensionID As Guid
    Public Property Geo_Extra1Length_LinearDimension As LinearDimension
    Public Property Geo_Extra1Length_LinearDimensionID As Guid
    Public Property Geo_Extra1Length_LinearDimensionLength As Double
    Public Property Geo_Extra2Length_LinearDimension As LinearDimension
    Public Property Geo_Extra2Length_LinearDimensionID As Guid
    Public Property Geo_Extra2Length_LinearDimensionLength As Double
    Public Property Geo_Extra3Length_LinearDimension As LinearDimension
    Public Property Geo_Extra3Length_LinearDimensionID As Guid
    Public Property Geo_Extra3Length_LinearDimensionLength As Double
    Public Property Geo_Extra4Length_LinearDimension As LinearDimension
    Public Property Geo_Extra4Length_LinearDimensionID As Guid
    Public Property Geo_Extra4Length_LinearDimensionLength As Double
    Public Property Geo_AnlPla1_AngularDimension As AngularDimension
    Public Property Geo_AnlPla1_AngularDimensionID As Guid
    ''' <summary>
    ''' Each angular dimension keeps its line angle as a Double and its angle reference as an
    ''' Integer, stored as given with no check against any set of allowed values.
    ''' </summary>
    Public Property Geo_AnlPla1_LineAngle As Double
    Public Property Geo_AnlPla1_AngleReference As Integer
    Public Property Geo_AnlPla2_AngularDimension As AngularDimension
    Public Property Geo_AnlPla2_AngularDimensionID As Guid
    Public Property Geo_AnlPla2_LineAngle As Double
    Public Property Geo_AnlPla2_AngleReference As Integer
    Public Property HasPlane As Boolean
    Public Property HasSidePlane As Boolean
    Public Property Geo_AnlPla3_AngularDimension As AngularDimension
    Public Property Geo_AnlPla3_AngularDimensionID As Guid
    Public Property Geo_AnlPla3_LineAngle As Double
    Public Property Geo_AnlPla3_AngleReference As Integer
    Public Property Geo_AnlPla4_AngularDimension As AngularDimension
    Public Property Geo_AnlPla4_AngularDimensionID As Guid
    Public Property Geo_AnlPla4_LineAngle As Double
    Public Property Geo_AnlPla4_AngleReference As Integer
    Public Property Geo_AnlPla5_AngularDimension As AngularDimension
    Public Property Geo_AnlPla5_AngularDimensionID As Guid
    Public Property Geo_AnlPla5_LineAngle As Double
    Public Property Geo_AnlPla5_AngleReference As Integer
    Public Property Geo_AnlPla6_AngularDimension As AngularDimension
    Public Property Geo_AnlPla6_AngularDimensionID As Guid
    Public Property Geo_AnlPla6_LineAngle As Double
    Public Property Geo_AnlPla6_AngleReference As Integer
    Public Property Geo_AnlPla7_AngularDimension As AngularDimension
    Public Property Geo_AnlPla7_AngularDimensionID As Guid
    Public Property Geo_AnlPla7_LineAngle As Double
    Public Property Geo_AnlPla7_AngleReference As Integer
    Public Property Geo_AnlPla8_AngularDimension As AngularDimension
    Public Property Geo_AnlPla8_AngularDimensionID As Guid
    Public Property Geo_AnlPla8_LineAngle As Double
    Public Property Geo_AnlPla8_AngleReference As Integer
    Public Property Geo_AnlPla9_AngularDimension As AngularDimension
    Public Property Geo_AnlPla9_AngularDimensionID As Guid
    Public Property Geo_AnlPla9_LineAngle As Double
    Public Property Geo_AnlPla9_AngleReference As Integer
    Public Property Geo_AnlPla10_AngularDimension As AngularDimension
    Public Property Geo_AnlPla10_AngularDimensionID As Guid
    Public Property Geo_AnlPla10_LineAngle As Double
    Public Property Geo_AnlPla10_AngleReference As Integer
    ''' <summary>
    ''' The radial dimensions follow the same pattern with a radius value. Rep_ExtraArcRadius and
    ''' ExtraArcRadial_Radius are distinct members, so reading one does not give the other.
    ''' </summary>
    Public Property Rep_ExtraArcRadius_RadialDimension As RadialDimension
    Public Property Rep_ExtraArcRadius As Double
    Public Property Rep_ExtraArcRadius_RadialDimensionID As Guid
    Public Property Rep_Arc1ArcRadius_RadialDimension As RadialDimension
    Public Property Rep_Arc1ArcRadiusID As Guid
    Public Property Rep_Arc1ArcRadial_Radius As Double
    Public Property Rep_Arc1ExaggerateArcRadius_RadialDimension As RadialDimension
    Public Property Rep_Arc1ExaggerateArcRadiusID As Guid
    Public Property Rep_Arc1ExaggerateArcRadial_Radius As Double
    Public Property Rep_Arc1FittedArcRadius_RadialDimension As RadialDimension
    Public Property Rep_Arc1FittedArcRadiusID As Guid
    Public Property Rep_Arc1FittedArcRadial_Radius As Double
    Public Property Rep_Arc1RadialAngle_RadialDimension As RadialDimension
    Public Property Rep_Arc1RadialAngle As Double
    Public Property Rep_Arc1RadialAngle_RadialDimensionID As Guid
    Public Property Rep_Arc2RadialAngle_RadialDimension As RadialDimension
    Public Property Rep_Arc2RadialAngle As Double
    Public Property Rep_Arc2RadialAngle_RadialDimensionID As Guid
    Public Property HasExtraArc As Boolean
    Public Property Rep_Arc2ArcRadius_RadialDimension As RadialDimension
    Public Property Rep_Arc2ArcRadiusID As Guid
    Public Property Rep_Arc2ArcRadial_Radius As Double
    Public Property Rep_Arc2ExaggerateArcRadius_RadialDimension As RadialDimension
    Public Property Rep_Arc2ExaggerateArcRadiusID As Guid
    Public Property Rep_Arc2ExaggerateArcRadial_Radius As Double
    ''' <summary>
    ''' ExtraShow and ExtraLayer are Integer indices with no bounds check here, so a value outside
    ''' the grid is stored as given.
    ''' </summary>
    Public Property ExtraShow As Integer
    Public Property ExtraLayer As Integer
    Public Property ExtraArcRadial_RadialDimension As RadialDimension
    Public Property ExtraArcRadial_RadialDimensionID As Guid
    Public Property ExtraArcRadial_Radius As Double
    ''' <summary>
    ''' The Ext_ values come in percent and param pairs (Radius, RadiusOffset, Swing resize). A
    ''' percent and its param are separate numbers, and neither is converted to the other here.
    ''' </summary>
    Public Property Ext_Radius_Percent As Double
    Public Property Ext_Radius_Param As Double
    Public Property Ext_RadiusOffset_Percent As Double
    Public Property Ext_RadiusOffset_Param As Double
    Public Property Ext_Swing_Resize_Percent As Double
    Public Property Ext_Swing_ResizeParam As Double
    ' The breps BuildCurveFeatures and BuildPlanarFeatures (Last.BuildFeatures.vb) join their parts
    ' into (Brep.JoinBreps gives an array).
    Public Property JoinedCurveFeatureBreps As Brep()
    ''' <summary>
    ''' Both arrays start as Nothing until set. Brep.JoinBreps can return several breps when not all
    ''' parts join, so readers should not assume a single element.
    ''' </summary>
    Public Property JoinedPlanarFeatureBreps As Brep()
End Class
