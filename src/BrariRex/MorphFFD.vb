' Implements a Rhino command that uses a scripted free-form deformation cage to move a remeshed
' arch and a set of landmark curves. After the validation, settings and licensing checks, it
' quad-remeshes the stored last brep and picks another brep from the document by comparing top
' heights. GetSourcesAndTargets then pairs a source copy and a target copy of each named landmark
' curve. The command runs 22 passes. Each pass builds a cage, moves every grip toward the targets
' with weights that fall off linearly around each source landmark point, commits the grips,
' re-reads the deformed mesh and source curves by ID, and deletes the cage. Targets stay fixed
' while sources are refreshed, so each pass acts on the gap that remains.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects

Namespace BrariRex
''' <summary>
''' ScriptRunner style is needed because RunCommand calls RhinoApp.RunScript to start the FFD
''' command. Rhino only lets a command run a script from inside itself when it carries this style.
''' </summary>
<CommandStyle(Style.ScriptRunner)> _
Public Class MorphFFD
    Inherits Command

    ''' <summary>
    ''' Holds the instance built by the constructor. Instance reads it back, so it stays Nothing
    ''' until the command object has been constructed.
    ''' </summary>
    Private Shared mag As MorphFFD

    ''' <summary>
    ''' Rhino constructs the command object when it loads the plug-in. Storing Me here is what makes
    ''' Instance return a usable value.
    ''' </summary>
    Public Sub New()
        mag = Me
    End Sub

    ''' <summary>The only instance of the MorphFFD command.</summary>
    Public Shared ReadOnly Property Instance() As MorphFFD
        Get
            Return mag
        End Get
    End Property

    ''' <summary>
    ''' The command name the user types in Rhino to run RunCommand.
    ''' </summary>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "MorphFFD"
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As Rhino.RhinoDoc, mode As RunMode) As Rhino.Commands.Result
        ' On invalid parameters, the current data is written to command history and the command
        ' fails before any settings are saved or geometry is created.
        If Validation.ValidParameters(Data.Current) = False Then
            Command_History.SaveToCommand_History(Data.Current)
            Return Result.Failure
        Else
            ' These two steps run before the trial check. A trial licence returning Failure below
            ' has therefore already saved settings and disabled the control's parent.
            Settings.SaveToSettings(Data.Current, False)
            Sync_Windows.DisableUserControl(Data.Current.m_UserControl.Parent, True)
            If Licensing.IsTrialVersion(Data.Current.License) Then
                MsgBox("This trial version of BrariRex does not support user-controlled material removal.")
                Return Result.Failure
            Else
                Functions.SaveToSearchedComamnds(Data.Current, doc)
                Sync_Windows.SyncViews(Data.Current)
                ' The stored main view becomes the active view before the scripted FFD command and
                ' the selection query below run.
                doc.Views.ActiveView = Data.Current.MainView
                Functions.ShowLandmarks(Data.Current, False)
                Dim LastData As Last = Data.Current.Last
                Dim BottomData As Bottom = Data.Current.Bottom
                Dim InsertData As Insert = Data.Current.Insert
                Dim FootData As Foot = Data.Current.Foot
                ' Adaptive size 26 with adaptive quad count off. The same parameter object is
                ' reused for the second remesh, so both meshes are built with identical settings.
                Dim MeshQuadRemeshParameters As New QuadRemeshParameters()
                MeshQuadRemeshParameters.AdaptiveSize = 26
                MeshQuadRemeshParameters.AdaptiveQuadCount = False
                ' The remeshed last brep is the mesh the cage is sized from and later re-read
                ' from. Its document ID is kept so each pass can fetch the deformed copy.
                Dim ArchMesh As Mesh = Mesh.QuadRemeshBrep(LastData.LastBrep, MeshQuadRemeshParameters)
                Dim ObjAttr As New Rhino.DocObjects.ObjectAttributes()
                ObjAttr.Name = "FullArch_FFDRemesh"
                Dim ArchMeshID As Guid = doc.Objects.AddMesh(ArchMesh, ObjAttr)
                Dim ObjEnumSet As New Rhino.DocObjects.ObjectEnumeratorSettings
                ObjEnumSet.NameFilter = ""

                Dim CutterGUID As New List(Of Guid)
                Dim NewArchBrep As Brep
                Dim ToolBrep As Brep
                Dim CutterBrep As Brep
                Dim BrepBB As BoundingBox
                Dim BrepMaxPoint As Point3d
                ' Only Brep geometry is considered. Each brep's bounding-box top Z is compared
                ' with the last brep's top Z. A different top height marks it as the new arch, and
                ' an equal one marks it as the tool. When several breps fall in one group, the
                ' last one enumerated wins.
                For Each BrepCutter As Rhino.DocObjects.RhinoObject In Data.Current.Doc.Objects.GetObjectList(ObjEnumSet)
                    CutterBrep = TryCast(BrepCutter.Geometry, Brep)
                    If CutterBrep Is Nothing Then Continue For
                    BrepBB = CutterBrep.GetBoundingBox(True)
                    BrepMaxPoint = BrepBB.Max

                    Dim BrepBBZ As Double = BrepMaxPoint.Z

                    ' The last brep's box is recomputed on every iteration. It never changes
                    ' inside the loop, so the comparison value is the same for each candidate.
                    BrepBB = LastData.LastBrep.GetBoundingBox(True)
                    BrepMaxPoint = BrepBB.Max

                    If (BrepBBZ = BrepMaxPoint.Z) = False Then
                        NewArchBrep = CutterBrep.DuplicateBrep
                    Else
                        ToolBrep = CutterBrep.DuplicateBrep
                    End If

                Next

                ' The second brep is remeshed with the same parameters. Its bounding box sets the
                ' socket extents used when sizing the falloff radius in every pass.
                Dim NewArchMesh As Mesh = Mesh.QuadRemeshBrep(NewArchBrep, MeshQuadRemeshParameters)
                ' The attributes object is reused, so its name is overwritten before this add
                ' instead of keeping the first mesh's name.
                ObjAttr.Name = ""
                Dim NewArchMeshID As Guid = doc.Objects.AddMesh(NewArchMesh, ObjAttr)

                Dim LowArch_Target As NurbsCurve
                Dim LowArch_Target_ID As Guid
                Dim LowArch_Source As NurbsCurve
                Dim LowArch_Source_ID As Guid
                ' Each call finds the curves carrying the given name, splits them into source and
                ' target by top height, adds duplicates back under suffixed names, and returns
                ' both curves and their new IDs through the ByRef arguments.
                GetSourcesAndTargets(doc, "LOW_ARCH_LANDMARK", LastData.LowArchLandmark, LowArch_Target, LowArch_Target_ID, LowArch_Source, LowArch_Source_ID)

                Dim ExternalMedial_Target As NurbsCurve
                Dim ExternalMedial_Target_ID As Guid
                Dim ExternalMedial_Source As NurbsCurve
                Dim ExternalMedial_Source_ID As Guid
                GetSourcesAndTargets(doc, "EXTERNAL_MEDIAL_FIXED_POINT", LastData.ExternalMedialFixedPoint, ExternalMedial_Target, ExternalMedial_Target_ID, ExternalMedial_Source, ExternalMedial_Source_ID)

                Dim MonatomicMedial_Target As NurbsCurve
                Dim MonatomicMedial_Target_ID As Guid
                Dim MonatomicMedial_Source As NurbsCurve
                Dim MonatomicMedial_Source_ID As Guid
                GetSourcesAndTargets(doc, "MONATOMIC_SURFACE_Medial", LastData.MonatomicSurfaceMedial, MonatomicMedial_Target, MonatomicMedial_Target_ID, MonatomicMedial_Source, MonatomicMedial_Source_ID)

                Dim AAnterior_Target As NurbsCurve
                Dim AAnterior_Target_ID As Guid
                Dim AAnterior_Source As NurbsCurve
                Dim AAnterior_Source_ID As Guid
                GetSourcesAndTargets(doc, "A_ANTERIOR", LastData.AAnterior, AAnterior_Target, AAnterior_Target_ID, AAnterior_Source, AAnterior_Source_ID)

                Dim AAnteriorGingiva_Target As NurbsCurve
                Dim AAnteriorGingiva_Target_ID As Guid
                Dim AAnteriorGingiva_Source As NurbsCurve
                Dim AAnteriorGingiva_Source_ID As Guid
                GetSourcesAndTargets(doc, "A_ANTERIOR_POINT_ON_GINGIVA", LastData.AAnteriorPointOnGingiva, AAnteriorGingiva_Target, AAnteriorGingiva_Target_ID, AAnteriorGingiva_Source, AAnteriorGingiva_Source_ID)

                Dim AAnteriorFortuitous_Target As NurbsCurve
                Dim AAnteriorFortuitous_Target_ID As Guid
                Dim AAnteriorFortuitous_Source As NurbsCurve
                Dim AAnteriorFortuitous_Source_ID As Guid
                GetSourcesAndTargets(doc, "A_ANTERIOR_FORTUITOUS", LastData.AAnteriorFortuitous, AAnteriorFortuitous_Target, AAnteriorFortuitous_Target_ID, AAnteriorFortuitous_Source, AAnteriorFortuitous_Source_ID)

                Dim BSide1_Target As NurbsCurve
                Dim BSide1_Target_ID As Guid
                Dim BSide1_Source As NurbsCurve
                Dim BSide1_Source_ID As Guid
                GetSourcesAndTargets(doc, "B_IMMEDIATE_TO_EACH_SIDE_1", LastData.BImmediateToEachSide1, BSide1_Target, BSide1_Target_ID, BSide1_Source, BSide1_Source_ID)

                Dim BSideGingiva1_Target As NurbsCurve
                Dim BSideGingiva1_Target_ID As Guid
                Dim BSideGingiva1_Source As NurbsCurve
                Dim BSideGingiva1_Source_ID As Guid
                GetSourcesAndTargets(doc, "B_IMMEDIATE_TO_EACH_SIDE_ON_GINGIVA_1", LastData.BImmediateToEachSideOnGingiva1, BSideGingiva1_Target, BSideGingiva1_Target_ID, _
                                    BSideGingiva1_Source, BSideGingiva1_Source_ID)

                Dim BSideFortuitous1_Target As NurbsCurve
                Dim BSideFortuitous1_Target_ID As Guid
                Dim BSideFortuitous1_Source As NurbsCurve
                Dim BSideFortuitous1_Source_ID As Guid
                GetSourcesAndTargets(doc, "B_IMMEDIATE_TO_EACH_SIDE_FORTUITOUS_1", LastData.BImmediateToEachSideFortuitous1, BSideFortuitous1_Target, BSideFortuitous1_Target_ID, _
                                    BSideFortuitous1_Source, BSideFortuitous1_Source_ID)

                Dim Bisector_Target As NurbsCurve
                Dim Bisector_Target_ID As Guid
                Dim Bisector_Source As NurbsCurve
                Dim Bisector_Source_ID As Guid
                GetSourcesAndTargets(doc, "Bisector_point", LastData.BisectorPoint, Bisector_Target, Bisector_Target_ID, Bisector_Source, Bisector_Source_ID)

                Dim BisectorGingiva_Target As NurbsCurve
                Dim BisectorGingiva_Target_ID As Guid
                Dim BisectorGingiva_Source As NurbsCurve
                Dim BisectorGingiva_Source_ID As Guid
                GetSourcesAndTargets(doc, "Bisector_point_on_Gingiva", LastData.BisectorPointOnGingiva, BisectorGingiva_Target, BisectorGingiva_Target_ID, BisectorGingiva_Source, BisectorGingiva_Source_ID)

                Dim Commisure1_Target As NurbsCurve
                Dim Commisure1_Target_ID As Guid
                Dim Commisure1_Source As NurbsCurve
                Dim Commisure1_Source_ID As Guid
                GetSourcesAndTargets(doc, "COMMISURE1_POINT", LastData.Commisure1Point, Commisure1_Target, Commisure1_Target_ID, Commisure1_Source, Commisure1_Source_ID)

                Dim Commisure1Gingiva_Target As NurbsCurve
                Dim Commisure1Gingiva_Target_ID As Guid
                Dim Commisure1Gingiva_Source As NurbsCurve
                Dim Commisure1Gingiva_Source_ID As Guid
                GetSourcesAndTargets(doc, "COMMISURE1_POINT_ON_GINGIVA", LastData.Commisure1PointOnGingiva, Commisure1Gingiva_Target, Commisure1Gingiva_Target_ID, Commisure1Gingiva_Source, Commisure1Gingiva_Source_ID)

                Dim Commisure1Fortuitous_Target As NurbsCurve
                Dim Commisure1Fortuitous_Target_ID As Guid
                Dim Commisure1Fortuitous_Source As NurbsCurve
                Dim Commisure1Fortuitous_Source_ID As Guid
                GetSourcesAndTargets(doc, "COMMISURE1_FORTUITOUS_POINT", LastData.Commisure1FortuitousPoint, Commisure1Fortuitous_Target, Commisure1Fortuitous_Target_ID, Commisure1Fortuitous_Source, Commisure1Fortuitous_Source_ID)

                Dim SSSide_Target As NurbsCurve
                Dim SSSide_Target_ID As Guid
                Dim SSSide_Source As NurbsCurve
                Dim SSSide_Source_ID As Guid
                GetSourcesAndTargets(doc, "SS_IMMEDIATE_TO_EACH_SIDE", LastData.SSImmediateToEachSide, SSSide_Target, SSSide_Target_ID, SSSide_Source, SSSide_Source_ID)

                Dim BSide2_Target As NurbsCurve
                Dim BSide2_Target_ID As Guid
                Dim BSide2_Source As NurbsCurve
                Dim BSide2_Source_ID As Guid
                GetSourcesAndTargets(doc, "B_IMMEDIATE_TO_EACH_SIDE_2", LastData.BImmediateToEachSide2, BSide2_Target, BSide2_Target_ID, BSide2_Source, BSide2_Source_ID)

                Dim BSideGingiva2_Target As NurbsCurve
                Dim BSideGingiva2_Target_ID As Guid
                Dim BSideGingiva2_Source As NurbsCurve
                Dim BSideGingiva2_Source_ID As Guid
                GetSourcesAndTargets(doc, "B_IMMEDIATE_TO_EACH_SIDE_ON_GINGIVA_2", LastData.BImmediateToEachSideOnGingiva2, BSideGingiva2_Target, BSideGingiva2_Target_ID, _
                                    BSideGingiva2_Source, BSideGingiva2_Source_ID)

                Dim BSideFortuitous2_Target As NurbsCurve
                Dim BSideFortuitous2_Target_ID As Guid
                Dim BSideFortuitous2_Source As NurbsCurve
                Dim BSideFortuitous2_Source_ID As Guid
                GetSourcesAndTargets(doc, "B_IMMEDIATE_TO_EACH_SIDE_FORTUITOUS_2", LastData.BImmediateToEachSideFortuitous2, BSideFortuitous2_Target, BSideFortuitous2_Target_ID, _
                                    BSideFortuitous2_Source, BSideFortuitous2_Source_ID)

                Dim Extra_Target As NurbsCurve
                Dim Extra_Target_ID As Guid
                Dim Extra_Source As NurbsCurve
                Dim Extra_Source_ID As Guid
                GetSourcesAndTargets(doc, "", LastData.ExtraLandmark, Extra_Target, Extra_Target_ID, Extra_Source, Extra_Source_ID)

                Dim OptionalLandmark_Target As NurbsCurve
                Dim OptionalLandmark_Target_ID As Guid
                Dim OptionalLandmark_Source As NurbsCurve
                Dim OptionalLandmark_Source_ID As Guid
                ' The optional landmark is only paired when the last data reports one; otherwise
                ' its variables keep their default values.
                If LastData.HasOptionalLandmark Then
                    GetSourcesAndTargets(doc, "", LastData.OptionalLandmark, OptionalLandmark_Target, OptionalLandmark_Target_ID, OptionalLandmark_Source, OptionalLandmark_Source_ID)
                End If

                ' Ten landmark curves contribute their start and end points, giving 20 target
                ' points. The order must match the source list built inside the loop, because the
                ' two lists are paired by index when computing each displacement.
                Dim ListOfTargetPoints As New List(Of Point3d)
                ListOfTargetPoints.Add(ExternalMedial_Target.PointAtStart)
                ListOfTargetPoints.Add(ExternalMedial_Target.PointAtEnd)
                ListOfTargetPoints.Add(AAnterior_Target.PointAtStart)
                ListOfTargetPoints.Add(AAnterior_Target.PointAtEnd)
                ListOfTargetPoints.Add(BSide1_Target.PointAtStart)
                ListOfTargetPoints.Add(BSide1_Target.PointAtEnd)
                ListOfTargetPoints.Add(BSideGingiva1_Target.PointAtStart)
                ListOfTargetPoints.Add(BSideGingiva1_Target.PointAtEnd)
                ListOfTargetPoints.Add(Commisure1_Target.PointAtStart)
                ListOfTargetPoints.Add(Commisure1_Target.PointAtEnd)
                ListOfTargetPoints.Add(BisectorGingiva_Target.PointAtStart)
                ListOfTargetPoints.Add(BisectorGingiva_Target.PointAtEnd)
                ListOfTargetPoints.Add(Commisure1Gingiva_Target.PointAtStart)
                ListOfTargetPoints.Add(Commisure1Gingiva_Target.PointAtEnd)
                ListOfTargetPoints.Add(Commisure1Fortuitous_Target.PointAtStart)
                ListOfTargetPoints.Add(Commisure1Fortuitous_Target.PointAtEnd)
                ListOfTargetPoints.Add(BSide2_Target.PointAtStart)
                ListOfTargetPoints.Add(BSide2_Target.PointAtEnd)
                ListOfTargetPoints.Add(SSSide_Target.PointAtStart)
                ListOfTargetPoints.Add(SSSide_Target.PointAtEnd)

                ' ArchMeshJ counts passes. It starts at 0, is incremented at the end of each pass,
                ' and the loop continues while it is at most 21, so the body runs 22 times.
                Dim ArchMeshJ As Integer = 0
                Dim FFDCage As RhinoObject = Nothing
                Dim MovedObject As RhinoObject
                Do
                    ' Rebuilt on every pass because the source curves are re-read after each
                    ' deformation. Each pass therefore measures from the already-moved source
                    ' points toward the unchanged targets.
                    Dim ListOfSourcePoints As New List(Of Point3d)
                    ListOfSourcePoints.Add(ExternalMedial_Source.PointAtStart)
                    ListOfSourcePoints.Add(ExternalMedial_Source.PointAtEnd)
                    ListOfSourcePoints.Add(AAnterior_Source.PointAtStart)
                    ListOfSourcePoints.Add(AAnterior_Source.PointAtEnd)
                    ListOfSourcePoints.Add(BSide1_Source.PointAtStart)
                    ListOfSourcePoints.Add(BSide1_Source.PointAtEnd)
                    ListOfSourcePoints.Add(BSideGingiva1_Source.PointAtStart)
                    ListOfSourcePoints.Add(BSideGingiva1_Source.PointAtEnd)
                    ListOfSourcePoints.Add(Commisure1_Source.PointAtStart)
                    ListOfSourcePoints.Add(Commisure1_Source.PointAtEnd)
                    ListOfSourcePoints.Add(BisectorGingiva_Source.PointAtStart)
                    ListOfSourcePoints.Add(BisectorGingiva_Source.PointAtEnd)
                    ListOfSourcePoints.Add(Commisure1Gingiva_Source.PointAtStart)
                    ListOfSourcePoints.Add(Commisure1Gingiva_Source.PointAtEnd)
                    ListOfSourcePoints.Add(Commisure1Fortuitous_Source.PointAtStart)
                    ListOfSourcePoints.Add(Commisure1Fortuitous_Source.PointAtEnd)
                    ListOfSourcePoints.Add(BSide2_Source.PointAtStart)
                    ListOfSourcePoints.Add(BSide2_Source.PointAtEnd)
                    ListOfSourcePoints.Add(SSSide_Source.PointAtStart)
                    ListOfSourcePoints.Add(SSSide_Source.PointAtEnd)

                    ' These three counts are written into the FFD script string and also serve as
                    ' divisors for the step sizes below. Changing one affects both the cage
                    ' command and the falloff radius.
                    Dim XX As Integer = 20
                    Dim YY As Integer = 4
                    Dim Countt As Integer = 6

                    ' The trailing True echoes the script to the command line. The cage is
                    ' afterwards taken from whatever is selected once the script finishes.
                    RhinoApp.RunScript("_-FFD _C _L " & XX & " _T _R " & YY & " _T _A " & Countt & " _E _P", True)
                    ' Only the last selected object enumerated is kept. If the script leaves more
                    ' than one object selected, the earlier ones are ignored.
                    Dim CageObjects As IEnumerable(Of RhinoObject) = doc.Objects.GetSelectedObjects(False, False)
                    For Each SelObj As RhinoObject In CageObjects
                        FFDCage = SelObj
                    Next

                    ' Turning grips on is what makes GetGrips return the cage's control points.
                    FFDCage.GripsOn = True
                    ' The cage's control points come back as GripObject entries to be moved.
                    Dim GripObjects As IEnumerable(Of RhinoObject) = FFDCage.GetGrips()

                    ' ArchMesh is reassigned at the end of each pass, so this box follows the
                    ' deformed arch from the second pass on.
                    Dim FFDCageBB As BoundingBox = ArchMesh.GetBoundingBox(True)

                    Dim FFDCageBBDif_X As Double = FFDCageBB.Max.X - FFDCageBB.Min.X
                    Dim FFDCageBBDif_Y As Double = FFDCageBB.Max.Y - FFDCageBB.Min.Y
                    Dim FFDCageBBDif_Z As Double = FFDCageBB.Max.Z - FFDCageBB.Min.Z

                    Dim SocketBB As BoundingBox = NewArchMesh.GetBoundingBox(True)

                    Dim SocketBBDif_X As Double = SocketBB.Max.X - SocketBB.Min.X
                    Dim SocketBBDif_Y As Double = SocketBB.Max.Y - SocketBB.Min.Y
                    Dim SocketBBDif_Z As Double = SocketBB.Max.Z - SocketBB.Min.Z

                    ' Each range is the larger of the arch-mesh and socket-mesh extents on that
                    ' axis. The falloff radius is therefore sized to cover whichever shape is
                    ' bigger.
                    Dim Range_x As Double
                    Dim Range_y As Double
                    Dim Range_z As Double

                    If SocketBBDif_X > FFDCageBBDif_X Then
                        Range_x = SocketBBDif_X
                    Else
                        Range_x = FFDCageBBDif_X
                    End If

                    If SocketBBDif_Y > FFDCageBBDif_Y Then
                        Range_y = SocketBBDif_Y
                    Else
                        Range_y = FFDCageBBDif_Y
                    End If

                    If SocketBBDif_Z > FFDCageBBDif_Z Then
                        Range_z = SocketBBDif_Z
                    Else
                        Range_z = FFDCageBBDif_Z
                    End If

                    ' The radius is the smallest per-axis step. For example, ranges of 100, 40 and
                    ' 30 give StepX = 100/20 = 5, StepY = 40/4 = 10 and Stepz = 30/6 = 5, so
                    ' StepXY = 5.
                    Dim StepX As Double = Range_x / XX
                    Dim StepY As Double = Range_y / YY

                    Dim Stepz As Double = Range_z / Countt

                    Dim StepXY As Double
                    If StepX < StepY Then
                        StepXY = StepX
                    Else
                        StepXY = StepY
                    End If

                    If Stepz < StepXY Then
                        StepXY = Stepz
                    End If

                    ' Every grip receives a contribution from every landmark pair in turn. A grip
                    ' near several source points is moved once for each of them, with each move
                    ' added to where the previous one left it.
                    For Each GripRhinoObject As RhinoObject In GripObjects

                        For LandMarkNumber As Integer = 0 To ListOfSourcePoints.Count - 1

                            Dim UnDisplacement As Vector3d = ListOfTargetPoints.Item(LandMarkNumber) - ListOfSourcePoints.Item(LandMarkNumber)

                            ' Objects that are not grips are skipped. The cast sits inside the
                            ' landmark loop, so it is repeated for every landmark.
                            Dim PointJ As GripObject = TryCast(GripRhinoObject, GripObject)
                            If PointJ Is Nothing Then Continue For

                            ' Distance from the source landmark point to the grip's location as
                            ' read at this step. Moves from earlier landmarks in the same pass are
                            ' included in that location.
                            Dim ToSource As Vector3d = ListOfSourcePoints.Item(LandMarkNumber) - PointJ.CurrentLocation
                            Dim ResultJ As Double = ToSource.Length

                            Dim Weight As Object
                            ' Linear falloff. A grip at the source point gets weight 1, a grip at
                            ' or beyond StepXY gets 0. With StepXY = 5 and a distance of 1.25, the
                            ' weight is 1 - 1.25/5 = 0.75, so the grip moves three quarters of the
                            ' landmark's displacement.
                            If ResultJ > StepXY Then
                                Weight = 0
                            Else
                                Weight = 1 - ResultJ / StepXY
                            End If

                            ' Displacement from the source point to its paired target point for
                            ' this landmark index.
                            Dim UnDisplacement2 As Vector3d = ListOfTargetPoints.Item(LandMarkNumber) - ListOfSourcePoints.Item(LandMarkNumber)

                            Dim UnDisplacement2J As Object = Vector3d.Multiply(Weight, UnDisplacement2)

                            ' The scaled displacement is added to the grip's current location.
                            ' Grips outside the radius receive a zero vector and stay where they
                            ' are.
                            PointJ.Move(Point3d.Add(PointJ.CurrentLocation, UnDisplacement2J))

                        Next
                    Next
                    ' Commits the grip moves to the cage, which applies the deformation. The
                    ' returned object replaces FFDCage so that the later delete acts on the
                    ' updated cage.
                    FFDCage = doc.Objects.GripUpdate(FFDCage, True)

                    ' The deformed geometry is fetched back by the IDs recorded earlier. The
                    ' objects are shown before their geometry is read, and the local variables are
                    ' overwritten so the next pass starts from the deformed state.
                    MovedObject = doc.Objects.Find(ArchMeshID)
                    doc.Objects.Show(MovedObject, True)
                    ArchMesh = TryCast(MovedObject.Geometry, Mesh)

                    MovedObject = doc.Objects.Find(LowArch_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    ' TryCast yields a Curve or Nothing, and CType then requires a NurbsCurve. Any
                    ' other curve type raises an InvalidCastException here.
                    LowArch_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(ExternalMedial_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    ExternalMedial_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(MonatomicMedial_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    MonatomicMedial_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(AAnterior_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    AAnterior_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(AAnteriorGingiva_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    AAnteriorGingiva_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(AAnteriorFortuitous_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    AAnteriorFortuitous_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(BSide1_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    BSide1_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(BSideGingiva1_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    BSideGingiva1_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(BSideFortuitous1_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    BSideFortuitous1_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(Bisector_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    Bisector_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(BisectorGingiva_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    BisectorGingiva_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(Commisure1_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    Commisure1_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(Commisure1Gingiva_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    Commisure1Gingiva_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(Commisure1Fortuitous_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    Commisure1Fortuitous_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(SSSide_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    SSSide_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(BSide2_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    BSide2_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(BSideGingiva2_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    BSideGingiva2_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(BSideFortuitous2_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    BSideFortuitous2_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    MovedObject = doc.Objects.Find(Extra_Source_ID)
                    doc.Objects.Show(MovedObject, True)
                    Extra_Source = CType(TryCast(MovedObject.Geometry, Curve), NurbsCurve)

                    ' The cage is deleted at the end of every pass, so the next pass's script
                    ' creates a fresh cage around the now-deformed objects.
                    doc.Objects.Delete(FFDCage, True)

                    ArchMeshJ += 1

                Loop While ArchMeshJ <= 21

                doc.Views.Redraw()

                Return Result.Success
            End If
        End If

    End Function


    ''' <summary>
    ''' Sorts the document curves named Name into source and target by comparing each curve's top Z
    ''' with OriginalCurve's top Z. Duplicates of both are added back under suffixed names, and the
    ''' new IDs are returned. A role with no matching curve keeps the value passed in by reference.
    ''' </summary>
    Public Sub GetSourcesAndTargets(doc As Rhino.RhinoDoc, Name As String, OriginalCurve As NurbsCurve, ByRef TargetCurve As NurbsCurve,
                                    ByRef TargetCurveID As Guid, ByRef SourceCurve As NurbsCurve, ByRef SourceCurveID As Guid)

        Dim ObjAttr As New Rhino.DocObjects.ObjectAttributes
        Dim ObjEnumSet As New Rhino.DocObjects.ObjectEnumeratorSettings
        ObjEnumSet.NameFilter = Name

        Dim GuidList As New List(Of Guid)
        Dim SourceCurve_Curve As Curve
        Dim SourceCurve_Location As Point3d
        Dim FirstObjLocation_BB As BoundingBox
        Dim First_Bool As Boolean

        ' Objects are listed from Data.Current.Doc, while the duplicates are added to doc, the
        ' document passed in by the caller.
        For Each SourceCurveRhinoObject As Rhino.DocObjects.RhinoObject In Data.Current.Doc.Objects.GetObjectList(ObjEnumSet)
            SourceCurve_Curve = TryCast(SourceCurveRhinoObject.Geometry, Curve)
            ' Non-curve objects that share the name are skipped, so only curves can become source
            ' or target.
            If SourceCurve_Curve Is Nothing Then Continue For

            FirstObjLocation_BB = SourceCurve_Curve.GetBoundingBox(True)
            SourceCurve_Location = FirstObjLocation_BB.Max

            Dim Second_Loc As Double = SourceCurve_Location.Z

            FirstObjLocation_BB = OriginalCurve.GetBoundingBox(True)
            SourceCurve_Location = FirstObjLocation_BB.Max

            ' True when the curve's top Z differs from the original's, which marks the curve as
            ' the target. An exactly equal top Z makes it the source. The comparison is exact
            ' floating-point equality, so any small height change counts as different.
            First_Bool = (Second_Loc = SourceCurve_Location.Z) = False

            If First_Bool Then
                ' The curve is duplicated before it is stored, so the caller's curve is separate
                ' from the document object it came from. When several curves fall into the same
                ' group, the last one enumerated is kept.
                TargetCurve = CType(SourceCurve_Curve.DuplicateCurve, NurbsCurve)
            Else
                SourceCurve = CType(SourceCurve_Curve.DuplicateCurve, NurbsCurve)
            End If

        Next

        ' The suffixes keep the added copies apart from the original landmarks. Later calls with
        ' the same Name filter on the unsuffixed name.
        ObjAttr.Name = Name & "_FFDedArchCurve"
        SourceCurveID = doc.Objects.AddCurve(SourceCurve, ObjAttr)

        ObjAttr.Name = Name & "_MovedArchCurve"
        TargetCurveID = doc.Objects.AddCurve(TargetCurve, ObjAttr)

    End Sub

    ''' <summary>
    ''' Mesh counterpart of the curve overload. It uses the same top-Z rule and adds the duplicates
    ''' back with mesh-specific suffixes, returning the meshes and their IDs by reference.
    ''' </summary>
    Public Sub GetSourcesAndTargets(doc As Rhino.RhinoDoc, Name As String, OriginalMesh As Mesh, ByRef TargetMesh As Mesh,
                                    ByRef TargetMeshID As Guid, ByRef SourceMesh As Mesh, ByRef SourceMeshID As Guid)

        Dim ObjAttr As New Rhino.DocObjects.ObjectAttributes
        Dim ObjEnumSet As New Rhino.DocObjects.ObjectEnumeratorSettings
        ObjEnumSet.NameFilter = Name

        Dim GuidList As New List(Of Guid)
        Dim SourceMesh_Mesh As Mesh
        Dim SourceMesh_Location As Point3d
        Dim FirstObjLocation_BB As BoundingBox
        Dim First_Bool As Boolean

        For Each SourceMeshRhinoObject As Rhino.DocObjects.RhinoObject In Data.Current.Doc.Objects.GetObjectList(ObjEnumSet)
            ' Every listed object is cast to Mesh, and its bounding box is read straight away.
            ' Unlike the curve overload, there is no skip for objects that are not meshes.
            SourceMesh_Mesh = TryCast(SourceMeshRhinoObject.Geometry, Mesh)

            FirstObjLocation_BB = SourceMesh_Mesh.GetBoundingBox(True)
            SourceMesh_Location = FirstObjLocation_BB.Max

            Dim Second_Loc As Double = SourceMesh_Location.Z

            FirstObjLocation_BB = OriginalMesh.GetBoundingBox(True)
            SourceMesh_Location = FirstObjLocation_BB.Max

            ' As in the curve overload, a differing top Z marks the target and an exactly equal
            ' one marks the source. When several meshes fall into the same group, the last one
            ' wins.
            First_Bool = (Second_Loc = SourceMesh_Location.Z) = False

            If First_Bool Then
                TargetMesh = SourceMesh_Mesh.DuplicateMesh
            Else
                SourceMesh = SourceMesh_Mesh.DuplicateMesh
            End If

        Next

        ' Both meshes are added under the given name with their suffixes. The returned IDs are how
        ' a caller would re-read them after a deformation.
        ObjAttr.Name = Name & "_FFDedArchMesh"
        SourceMeshID = doc.Objects.AddMesh(SourceMesh, ObjAttr)

        ObjAttr.Name = Name & "_MovedArchMesh"
        TargetMeshID = doc.Objects.AddMesh(TargetMesh, ObjAttr)

    End Sub

End Class
End Namespace
