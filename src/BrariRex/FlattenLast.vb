' Builds a laid-out pattern for the current last through RhinoCommon geometry calls and scripted
' Rhino commands: an insole outline, a top piece, a front-upper piece, a rear-lower piece and a
' mean form averaged from the last two. RunCommand drives the run and calls FlattenInsole and then
' PrepareLastWalls; PrepareLastWalls fills the LastWalls properties that RunCommand reads for
' every FlattenUpperPiece call. Steps pass results to each other in three ways: through setters on
' the SingletonHolder455.GetPlugin() object, through document objects looked up by name or taken
' from the current selection after a script, and through those wall properties. Several methods
' add objects, run a script and read back the selection or the newest object, so the order of
' adds, scripts and reads matters throughout. The polyline helpers at the end find sharp corners,
' split at them, register, pair, orient and average matching pieces for CreateMeanForm and
' TransferLayoutToMeanFormAndCreateSolid.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects

Namespace BrariRex
  ''' <summary>
  ''' The Guid attribute is the command's identity in Rhino. RhinoCommon requires the ScriptRunner
  ''' style for a command that runs other commands through scripts, which this class does many times
  ''' through CommandPrompt2.RunScript.
  ''' </summary>
  <System.Runtime.InteropServices.Guid("9d406bdb-7390-4834-9274-80432d124b84")>
  <CommandStyle(Style.ScriptRunner)>
  Public Class FlattenLast
    Inherits Command
    ''' <summary>
    ''' Assigned in the constructor, so Instance returns the FlattenLast built most recently, and
    ''' Nothing until one has been built.
    ''' </summary>
    Private Shared _instance As FlattenLast
    Public Sub New()
      _instance = Me
    End Sub

    '''<summary>The only instance of the FlattenLast command.</summary>
    Public Shared ReadOnly Property Instance() As FlattenLast
      Get
        Return _instance
      End Get
    End Property

    ''' <summary>
    ''' The English command name under which the command is registered and run.
    ''' </summary>
    Public Overrides ReadOnly Property EnglishName() As String
      Get
        Return "FlattenLast"
      End Get
    End Property

    ''' <summary>
    ''' Filled by PrepareLastWalls on every branch. RunCommand copies it before splitting off the
    ''' top piece, and again before the uppers when the last is not Mtp.
    ''' </summary>
    Public Property LastWallsNoAnkle As Brep
    ''' <summary>
    ''' Set only on the Mtp branches of PrepareLastWalls. RunCommand reads it only when
    ''' CurveClassifier.IsMtp is true, so the two stay consistent. On other runs it keeps the value
    ''' from an earlier run.
    ''' </summary>
    Public Property LastWallsWithAnkle As Brep
    ''' <summary>
    ''' Set only on the Mtp branch that has SubD enabled. It holds the split piece whose box reaches
    ''' higher in Z.
    ''' </summary>
    Public Property LastWallsJustAnkle As Brep


    ''' <summary>
    ''' The checks run first. Then temp layers are cleared and redraw is switched off. Then the
    ''' insole and wall preparation run, and the top, front-upper and rear-lower pieces are laid
    ''' out. Last come the mean form, the optional layout solid, the hole curves and the closing
    ''' script.
    ''' </summary>
    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
      Dim FlattenedWithHoles As Guid = Nothing
      Dim FlattenedWithHolesSansMagicLines As Guid = Nothing
      Dim FlattenedWithHolesSansMagicLinesOpenCrvs As Guid = Nothing
      Dim FlattenedWithHolesSansMagicLinesCpyInner As Guid = Nothing
      ' When no last is loaded, SingletonHolder472.LoadLast is called and the command ends with
      ' Failure. The user must run the command again after the load.
      If Not SingletonHolder471.HasLast(SingletonHolder455.GetPlugin()) Then
        SingletonHolder472.LoadLast(SingletonHolder455.GetPlugin())
        Return Result.Failure
      End If
      ' A not-ready state does not stop the run. StateApplier.Apply is run on the document with
      ' the flags True, True, False, and execution goes on.
      If Not PluginCheckAlt.IsReady(SingletonHolder455.GetPlugin()) Then StateApplier.Apply(SingletonHolder455.GetPlugin(), doc, True, True, False)
      SingletonHolder473.SetBusy(SingletonHolder455.GetPlugin(), False)
      SingletonHolder475.SetEnabled(SingletonHolder474.GetMenu(SingletonHolder455.GetPlugin().m_UserControl), True)
      ' This return, and the selection check below, come before redraw is switched off, so neither
      ' has display state to restore.
      If SingletonHolder477.RearCutChanged(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugin())) Then
        MsgBox("please reset rear cut (eg. toe from perpendicular)", MsgBoxStyle.OkOnly, "oopsie")
        Return Result.Failure
      End If
      If Not DocumentCheck.HasSelection(doc) Then
        MsgBox("select a last before flattening", MsgBoxStyle.OkOnly, "oopsie")
        Return Result.Failure
      End If
      ' WhatLast is the last read here. FlattenInsole, PrepareLastWalls and FlattenUpperPiece each
      ' fetch the current last again for themselves.
      Dim WhatLast As Last = SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())
      Dim WhatInsert As Insert = SingletonHolder457.GetCurrentInsert(SingletonHolder455.GetPlugin())
      Dim DocSet As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugin())
      SingletonHolder529.ClearTempLayers(SingletonHolder455.GetPlugin(), doc)
      ' Redraw is switched back on before every return below.
      SingletonHolder534.SetRedraw(SingletonHolder455.GetPlugin(), False)
      ' Display refresh stays off through the many document adds, transforms and scripts below.
      ' Each later exit turns the views' redraw back on through DisplayRefresher.SetRedrawEnabled.
      DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), False)
      ' The call order matters. FlattenInsole stores the insole curve, the center line and the
      ' medial and lateral lines through setters. PrepareLastWalls must run before
      ' LastWallsNoAnkle and LastWallsWithAnkle are read below.
      FlattenInsole(doc)
      PrepareLastWalls(doc)
      ' Side is -1 when CurveAnalyzer.IsLeft reports the current last and 1 otherwise. It sets the
      ' signs of the Y offsets, the rotation angles and the retention vectors of the two uppers,
      ' so the two feet come out as mirror layouts.
      Dim Side As Integer = 1
      If CurveAnalyzer.IsLeft(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())) Then Side = -1

      If HoleTreeCheck.IsSet(WhatLast) Then
        ' A VB array bound is the top index, so HoleCurves has four slots and SansMagicCurves
        ' below has two.
        Dim HoleCurves(3) As Curve
        HoleCurves(0) = TopOpenCurveSource.GetCurve(WhatLast)
        HoleCurves(1) = FrontOpenCurveSource.GetCurve(WhatLast)
        HoleCurves(2) = RearOpenCurveSource.GetCurve(WhatLast)
        HoleCurves(3) = SideOpenCurveSource.GetCurve(WhatLast)
        ' The four curves are joined and only the first joined curve goes to the layout layer. If
        ' they join into more than one curve, the rest are dropped. Each AddCurveToLayout call
        ' returns Guid.Empty when it cannot add the curve.
        FlattenedWithHoles = AddCurveToLayout(doc, CurveArrayFactory.Join(HoleCurves, IntTable.GetDouble(16))(0))
        Dim SansMagicCurves(1) As Curve
        SansMagicCurves(0) = ShellHolder025.GetCurve(WhatLast)
        SansMagicCurves(1) = ShellHolder026.GetCurve(WhatLast)
        FlattenedWithHolesSansMagicLines = AddCurveToLayout(doc, CurveArrayFactory.Join(SansMagicCurves, IntTable.GetDouble(16))(0))
        ' These two curves are added as they are, without a join. All four ids are kept so the
        ' same objects can be passed to ObjectAddOperator.Select just before the closing script.
        FlattenedWithHolesSansMagicLinesOpenCrvs = AddCurveToLayout(doc, ShellHolder031.GetCurve(WhatLast))
        FlattenedWithHolesSansMagicLinesCpyInner = AddCurveToLayout(doc, ShellHolder032.GetCurve(WhatLast))
      End If

      If QuestionFlagCheck.IsSet(WhatLast) Then LabelWriter.Write(LastSettingsSource.GetSettings(WhatLast), StringTable.GetString(2591))
      If QuestionFlagCheck.IsSet(WhatLast) Then
        ' When the layout layer has no curves, the run stops here with Success rather than
        ' Failure. Only the views' redraw is restored on this path.
        If Not CheckCurvesOnLayoutLayer(doc) Then
          MsgBox(StringTable.GetString(2582), MsgBoxStyle.OkOnly, Nothing)
          DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), True)
          Return Result.Success
        End If
      End If

      Dim moretempStuff As Double = InsoleThicknessSource.GetThickness(WhatLast)
      If Not CurveClassifier.IsMtp(WhatLast) Then moretempStuff = 0

      ' The outline is extended at both ends by IntTable.GetDouble(17) and rebuilt with 10 points
      ' at degree 3. It is then extruded along X by width times IntTable.GetDouble(2) and shifted
      ' back by width times IntTable.GetDouble(14), so the strip straddles the outline's plane.
      Dim JustOutlineCrv As Curve = CurveExtender.Extend(CurveOwnerLookup.GetOutlineCurve(WhatLast), CurveEnd.Both, IntTable.GetDouble(17), CurveExtensionStyle.Line)
      JustOutlineCrv = CurveOffsetter.Rebuild(JustOutlineCrv, 10, 3, False)
      Dim JustTopSrf As Surface = SurfaceExtruder.Extrude(JustOutlineCrv, New Vector3d(LastWidthSource.GetWidth(WhatLast) * IntTable.GetDouble(2), 0, 0))
      SurfaceSetter.Translate(JustTopSrf, New Vector3d(-LastWidthSource.GetWidth(WhatLast) * IntTable.GetDouble(14), 0, 0))
      Dim JustTopFace As BrepFace = BrepFaceItem.GetFace(BrepFacesAccess.GetFaces(BrepSelector2.CreateBrep(JustTopSrf)), 0)

      ' Both cut lines start at the origin and run along +Y, one to IntTable.GetDouble(2) and one
      ' to IntTable.GetDouble(1). Each splits a fresh face of the same strip. The two resulting
      ' breps are then moved along Y by IntTable.GetDouble(26) and IntTable.GetDouble(27).
      Dim JL As Line = New Line(New Point3d(0, 0, 0), New Point3d(0, IntTable.GetDouble(2), 0))
      Dim CutPieceTop As Brep = FaceSplitter.Split(JustTopFace, CurveConverter2.ToCurve(JL), True)
      SurfaceSetter.Translate(CutPieceTop, New Vector3d(0, IntTable.GetDouble(26), 0))
      ' The face is taken again from a new brep of JustTopSrf, so the second split does not act on
      ' the face already used for CutPieceTop.
      Dim JustTopFace2 As BrepFace = BrepFaceItem.GetFace(BrepFacesAccess.GetFaces(BrepSelector2.CreateBrep(JustTopSrf)), 0)
      JL = New Line(New Point3d(0, 0, 0), New Point3d(0, IntTable.GetDouble(1), 0))
      Dim CutPieceBot As Brep = FaceSplitter.Split(JustTopFace2, CurveConverter2.ToCurve(JL), True)
      SurfaceSetter.Translate(CutPieceBot, New Vector3d(0, IntTable.GetDouble(27), 0))

      ' The walls are copied before the split so LastWallsNoAnkle stays whole for later use. The
      ' split must give at least two pieces. Of the first two, the one whose bounding box reaches
      ' further in +X is kept. CutpiecesTopZfromOriginPt holds that X value despite its name.
      Dim OnlyCutPieces As Brep = BrepDuplicator.Duplicate(LastWallsNoAnkle)
      Dim CutPieces As Brep() = BrepSplitter.Split(OnlyCutPieces, CutPieceTop, IntTable.GetDouble(16))
      Dim CutPiecesBBox As BoundingBox = BoundingBoxFactory.Create(CutPieces(0), True)
      Dim CutPiecesTopbBoxPt As Point3d = BoundingBoxCurveReader.GetMax(CutPiecesBBox)
      Dim CutpiecesTopZfromOriginPt As Double = PointXReader2.GetX(CutPiecesTopbBoxPt)
      CutPiecesBBox = BoundingBoxFactory.Create(CutPieces(1), True)
      CutPiecesTopbBoxPt = BoundingBoxCurveReader.GetMax(CutPiecesBBox)
      If CutpiecesTopZfromOriginPt > PointXReader2.GetX(CutPiecesTopbBoxPt) Then
        OnlyCutPieces = CutPieces(0)
      Else
        OnlyCutPieces = CutPieces(1)
      End If

      Dim oa As ObjectAttributes = New ObjectAttributes
      AttributeNameSetter.SetName(oa, "topcutpiece")
      ' Both cutter breps are added with the same attributes object, renamed between the adds.
      ' Script 2550 runs while they are in the document, and then their ids go to
      ' ObjectAddOperator.Select.
      Dim OnlyCutPiecesGuid As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), CutPieceTop, oa)
      AttributeNameSetter.SetName(oa, "botcutpiece")
      Dim OnlyCutPiecesGuid2 As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), CutPieceBot, oa)
      CommandPrompt2.RunScript(StringTable.GetString(2550), False)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), OnlyCutPiecesGuid, True)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), OnlyCutPiecesGuid2, True)
      ' The top piece's placement is a translation of -width times IntTable.GetDouble(1) along X,
      ' combined with a rotation of IntTable.GetDouble(129) about the origin. With no splitter,
      ' FlattenUpperPiece keeps the whole copied body, and the zero retention vector is not used
      ' for a split.
      Dim DifferenceXform As Transform = TranslationFactory.Create(-LastWidthSource.GetWidth(WhatLast) * IntTable.GetDouble(1), 0, 0)
      DifferenceXform = TransformMultiplier.Multiply(DifferenceXform, RotationFactory.Create(IntTable.GetDouble(129), OriginProvider.GetOrigin()))
      FlattenUpperPiece(doc, OnlyCutPieces, "top", Nothing, New Vector3d(), DifferenceXform)

      ' The patch is built from two curves, each extended by IntTable.GetDouble(1) and rebuilt at
      ' 10 points and degree 3: the heel curve and the outline. The patch is then grown on all
      ' four sides and rebuilt into the splitter that separates front-upper from rear-lower.
      Dim CutPiecesBotOutlines As Curve = CurveExtender.Extend(HeelCurveSource.GetCurve(WhatLast), CurveEnd.Both, IntTable.GetDouble(1), CurveExtensionStyle.Line)
      CutPiecesBotOutlines = CurveOffsetter.Rebuild(CutPiecesBotOutlines, 10, 3, False)
      JustOutlineCrv = CurveExtender.Extend(CurveOwnerLookup.GetOutlineCurve(WhatLast), CurveEnd.Both, IntTable.GetDouble(1), CurveExtensionStyle.Line)
      JustOutlineCrv = CurveOffsetter.Rebuild(JustOutlineCrv, 10, 3, False)
      Dim CutPiecesBotSrfStuff(1) As GeometryBase
      CutPiecesBotSrfStuff(0) = CutPiecesBotOutlines
      CutPiecesBotSrfStuff(1) = JustOutlineCrv
      Dim FiddledPatch As Brep = BrepBuilder.CreatePatch(CutPiecesBotSrfStuff, Nothing, 10, 10, True, False, IntTable.GetDouble(21), IntTable.GetDouble(21), IntTable.GetDouble(21), New Boolean(3) {}, IntTable.GetDouble(16))
      ' Each side grows by the last's width divided by IntTable.GetDouble(1), plus the insole
      ' thickness. For example, width 100, divisor 2 and thickness 3 would give 53 on each side.
      ' The growth makes the splitter reach past the walls in every direction.
      Dim FiddledPatchAverage As Surface = IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(FiddledPatch), 0), IsoStatus.East, LastWidthSource.GetWidth(WhatLast) / IntTable.GetDouble(1) + InsoleThicknessSource.GetThickness(WhatLast), False)
      FiddledPatchAverage = IsoCurveFactory.Extend(FiddledPatchAverage, IsoStatus.West, LastWidthSource.GetWidth(WhatLast) / IntTable.GetDouble(1) + InsoleThicknessSource.GetThickness(WhatLast), False)
      FiddledPatchAverage = IsoCurveFactory.Extend(FiddledPatchAverage, IsoStatus.South, LastWidthSource.GetWidth(WhatLast) / IntTable.GetDouble(1) + InsoleThicknessSource.GetThickness(WhatLast), False)
      FiddledPatchAverage = IsoCurveFactory.Extend(FiddledPatchAverage, IsoStatus.North, LastWidthSource.GetWidth(WhatLast) / IntTable.GetDouble(1) + InsoleThicknessSource.GetThickness(WhatLast), False)
      FiddledPatch = BrepSelector2.CreateBrep(SurfaceRebuilder.Rebuild(FiddledPatchAverage, 3, 3, 10, 10))
      ' Mtp lasts split the walls that include the ankle. Other lasts split the no-ankle walls.
      ' Both uppers are split from this same body.
      If Not CurveClassifier.IsMtp(WhatLast) Then
        OnlyCutPieces = BrepDuplicator.Duplicate(LastWallsNoAnkle)
      Else
        OnlyCutPieces = BrepDuplicator.Duplicate(LastWallsWithAnkle)
      End If
      ' The thickness term added to the Y offsets below is kept only for Mtp lasts and is zero
      ' otherwise.
      moretempStuff = InsoleThicknessSource.GetThickness(WhatLast)
      If Not CurveClassifier.IsMtp(WhatLast) Then moretempStuff = 0
      ' The front upper goes to X = -width times IntTable.GetDouble(45). Its Y is Side times the
      ' layout offset over IntTable.GetDouble(1), plus Side times the thickness term. Its rotation
      ' is Side times IntTable.GetDouble(31) over IntTable.GetDouble(1). The rear lower's
      ' placement uses the same values with every Y and angle sign flipped.
      DifferenceXform = TranslationFactory.Create(-LastWidthSource.GetWidth(WhatLast) * IntTable.GetDouble(45), Side * LayoutOffsetSource.GetOffset(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())) / IntTable.GetDouble(1) + Side * moretempStuff, 0)
      DifferenceXform = TransformMultiplier.Multiply(DifferenceXform, RotationFactory.Create(Side * IntTable.GetDouble(31) / IntTable.GetDouble(1), OriginProvider.GetOrigin()))
      ' The retention vector (0, Side, 0) tells FlattenUpperPiece which side of the splitter to
      ' keep. The rear lower passes the opposite vector, so the two calls take complementary
      ' pieces of the same body.
      Dim FrontUpperPoly As Polyline = FlattenUpperPiece(doc, OnlyCutPieces, "front upper", FiddledPatch, New Vector3d(0, Side, 0), DifferenceXform)
      DifferenceXform = TranslationFactory.Create(-LastWidthSource.GetWidth(WhatLast) * IntTable.GetDouble(45), -Side * LayoutOffsetSource.GetOffset(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())) / IntTable.GetDouble(1) - Side * moretempStuff, 0)
      DifferenceXform = TransformMultiplier.Multiply(DifferenceXform, RotationFactory.Create(-Side * IntTable.GetDouble(31) / IntTable.GetDouble(1), OriginProvider.GetOrigin()))
      Dim RearLowerPoly As Polyline = FlattenUpperPiece(doc, OnlyCutPieces, StringTable.GetString(2150), FiddledPatch, New Vector3d(0, -Side, 0), DifferenceXform)
      ' A copy is mirrored and rotated by IntTable.GetDouble(31), so RearLowerPoly itself stays
      ' unchanged. Mirroring brings the rear lower outline into the same frame as the front upper
      ' before the two are averaged.
      Dim MirroredPoly As Polyline = PolylineDuplicator.Duplicate(RearLowerPoly)
      Dim MirrorXform As Transform = ShellHolder017.Mirror(MirrorPlaneSource.GetPlane())
      PolylineTransformer.Apply(MirroredPoly, MirrorXform)
      Dim RotateXform As Transform = RotationFactory.Create(IntTable.GetDouble(31), OriginProvider.GetOrigin())
      PolylineTransformer.Apply(MirroredPoly, RotateXform)
      ' The corner threshold IntTable.GetDouble(38) is shared with
      ' TransferLayoutToMeanFormAndCreateSolid below. Corners found there then line up with the
      ' corners that shaped this curve.
      Dim MeanFormCurve As Curve = CreateMeanForm(doc, MirroredPoly, FrontUpperPoly, IntTable.GetDouble(38))
      If MeanFormCurve Is Nothing Then
        DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), True)
        Return Result.Failure
      End If
      ' The mean curve gets the front upper's rotation. Its Y translation uses the full layout
      ' offset and the thickness times IntTable.GetDouble(1), rather than the halved-style terms
      ' used for the front piece's transform.
      Dim MeanFormXform As Transform = RotationFactory.Create(Side * IntTable.GetDouble(31) / IntTable.GetDouble(1), OriginProvider.GetOrigin())
      BrepEditor.Apply(MeanFormCurve, MeanFormXform)
      DifferenceXform = TranslationFactory.Create(-LastWidthSource.GetWidth(WhatLast) * IntTable.GetDouble(45), Side * LayoutOffsetSource.GetOffset(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())) + Side * moretempStuff * IntTable.GetDouble(1), 0)
      BrepEditor.Apply(MeanFormCurve, DifferenceXform)
      Dim TestingMark2 As ObjectAttributes = New ObjectAttributes
      AttributeNameSetter.SetName(TestingMark2, "frontupperpoly")
      Dim FrontUpperPolyGuid As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), MeanFormCurve, TestingMark2)
      ' RunCommand passes False for LateralRatherThanMedial, so the layout transfer looks up the
      ' medial named curve.
      If QuestionFlagCheck.IsSet(WhatLast) Then TransferLayoutToMeanFormAndCreateSolid(doc, False, IntTable.GetDouble(38), MeanFormCurve)
      ' Each hole-tree id is passed to ObjectAddOperator.Select just before script 1943. An id
      ' that AddCurveToLayout could not add holds Guid.Empty.
      If HoleTreeCheck.IsSet(WhatLast) Then
        ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), FlattenedWithHolesSansMagicLines, True)
        ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), FlattenedWithHoles, True)
        ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), FlattenedWithHolesSansMagicLinesOpenCrvs, True)
        ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), FlattenedWithHolesSansMagicLinesCpyInner, True)
      End If
      CommandPrompt2.RunScript(StringTable.GetString(1943), False)
      DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), True)
      SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
      Return Result.Success
    End Function


    ''' <summary>
    ''' Takes the insole brep, trims it at the heel cut and orients its face. It then remeshes it
    ''' and builds the insole outline from a mesh difference. The outline, the center line, the top
    ''' curve and the medial and lateral lines are aligned, scaled to the last's insole size and
    ''' moved by the same X shift, and their curves and ids are stored through the setters.
    ''' </summary>
    Public Sub FlattenInsole(doc As RhinoDoc)
      Dim WhatLast As Last = SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())
      Dim WhatBrep As Brep
      ' A truncated last uses the current insert's brep in place of its own insole brep. The copy
      ' means later flips and splits do not touch the source brep.
      If Not FlagSettingsReader.IsTruncated(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())) Then
        WhatBrep = BrepDuplicator.Duplicate(BrepArrayConverter.GetInsoleBrep(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())))
      Else
        WhatBrep = BrepDuplicator.Duplicate(BrepConverter.GetInsertBrep(SingletonHolder457.GetCurrentInsert(SingletonHolder455.GetPlugin())))
      End If
      Dim CheckPt As Point3d
      Dim CheckBox As BoundingBox
      If CurveMeasurer.HasHeelCut(WhatLast) Then
        CheckPt = PointReader.GetStart(HeelCurveSource.GetCurve(WhatLast))
        Dim CutX As Double = PointXReader2.GetX(CheckPt) - AreaCalculator.GetHeelCut(WhatLast)
        CheckPt = PointReader.GetStart(HeelCurveSource.GetCurve(WhatLast))
        Dim CutY As Double = PointYReader2.GetY(CheckPt)
        CheckPt = PointReader.GetStart(HeelCurveSource.GetCurve(WhatLast))
        Dim CutPt As Point3d = New Point3d(CutX, CutY, CoordinateZ.GetZ(CheckPt))
        Dim CutPlane As Plane = New Plane(CutPt, DefaultPlaneFactory.GetNormal())
        ' The cut plane passes through the heel curve's start point, moved back in X by the heel
        ' cut amount. It spans IntTable.GetDouble(11) to IntTable.GetDouble(12) in both directions
        ' so it can cross the whole brep.
        Dim CutBrep As Brep = PlaneSurfaceFactory.CreateBrep(New PlaneSurface(CutPlane, New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)), New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12))))
        Dim CutPieces As Brep() = BrepSplitter.Split(WhatBrep, CutBrep, IntTable.GetDouble(16))
        CheckBox = BoundingBoxFactory.Create(CutPieces(0), True)
        CheckPt = BoundingBoxCurveReader.GetMax(CheckBox)
        Dim FirstMaxX As Double = PointXReader2.GetX(CheckPt)
        CheckBox = BoundingBoxFactory.Create(CutPieces(1), True)
        CheckPt = BoundingBoxCurveReader.GetMax(CheckBox)
        ' The flag is the last's chop toe, whose plane cuts the toe off (the last's own cutter
        ' takes all ahead of its cut point), so the piece whose box reaches less far in +X, the
        ' one behind the cut, is kept. Split must return two pieces.
        If FirstMaxX < PointXReader2.GetX(CheckPt) Then
          WhatBrep = CutPieces(0)
        Else
          WhatBrep = CutPieces(1)
        End If
      End If
      Dim U As Double = 0
      Dim V As Double = 0
      Dim SrfFrame As Plane = Nothing
      Dim SrfVector As Vector3d
      Dim FaceSrf As Surface
      ' The face is oriented only for lasts that are not truncated. U and V come from the point
      ' closest to the origin. When the frame's X axis there points to negative X, the face is
      ' reversed in its first direction and rebuilt into a new brep.
      If Not FlagSettingsReader.IsTruncated(WhatLast) Then
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(WhatBrep), 0), OriginProvider.GetOrigin(), U, V)
        SrfVector = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(WhatBrep), 0), U, V)
        If VectorAxisClassifierC.GetZ(SrfVector) < 0 Then BrepFlipper.Flip(WhatBrep)
        SurfaceTrimmer.FrameAt(FaceExtractor.GetFace(BrepAccess.GetFaces(WhatBrep), 0), U, V, SrfFrame)
        SrfVector = PlaneZAxisGetter.GetAxis(SrfFrame)
        If VectorAxisClassifierC.GetZ(SrfVector) > 0 Then BrepFlipper.Flip(WhatBrep)
        SurfaceTrimmer.FrameAt(FaceExtractor.GetFace(BrepAccess.GetFaces(WhatBrep), 0), U, V, SrfFrame)
        SrfVector = PlaneAxisGetter.GetAxis(SrfFrame)
        If VectorAxisClassifierA.GetX(SrfVector) < 0 Then
          FaceSrf = FaceExtractor.GetFace(BrepAccess.GetFaces(WhatBrep), 0)
          SurfaceReverser.Reverse(FaceSrf, 0)
          WhatBrep = BrepSelector2.CreateBrep(FaceSrf)
        End If
      End If
      Dim qrp As QuadRemeshParameters = New QuadRemeshParameters()
      ' The insole mesh asks for four times the last's quad count. The wall and upper meshes use
      ' the count unscaled.
      QuadCountSetter.SetCount(qrp, QuadCountSource.GetCount(WhatLast) * 4)
      AdaptiveSizeSetter.SetAdaptive(qrp, False)
      Dim InsoleMesh As Mesh = QuadRemesher.Remesh(WhatBrep, qrp)
      Dim myobjattrs As ObjectAttributes = New ObjectAttributes
      AttributeNameSetter.SetName(myobjattrs, "insolemesh")
      Dim insolemeshGuid As Guid = MeshAdder.AddMesh(DocumentAccess2.GetObjects(doc), InsoleMesh, myobjattrs)
      ' The line from the start of OutlineStartSource's curve to the start of OutlineEndSource's
      ' curve is named StringTable.GetString(6673). ObjectFinder.FindByName later finds it under
      ' that name as the center line.
      Dim OutlineLine As Line = New Line(PointReader.GetStart(OutlineStartSource.GetCurve(WhatLast)), PointReader.GetStart(OutlineEndSource.GetCurve(WhatLast)))
      AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(6673))
      Dim OutlineLineGuid As Guid = LineAdder.AddLine(DocumentAccess2.GetObjects(doc), OutlineLine, myobjattrs)
      Dim SplitTargetBrep As Brep
      ' The brep turned into a mesh here depends on CurveClassifier.IsMtp. Its partial meshes are
      ' merged into one mesh, which serves as the first operand of the mesh difference below.
      If Not CurveClassifier.IsMtp(WhatLast) Then
        SplitTargetBrep = MtpOutlineSource.GetBrep(WhatLast)
      Else
        SplitTargetBrep = OutlineBrepSource.GetBrep(WhatLast)
      End If
      Dim CidContainer As Mesh() = MeshFactory.CreateFromBrep(SplitTargetBrep)
      Dim DimensionlessMesh As Mesh = New Mesh()
      For Each MeshPart As Mesh In CidContainer
        MeshAppender.Append(DimensionlessMesh, MeshPart)
      Next
      AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(6778))
      Dim DimensionlessMeshGuid As Guid = MeshAdder.AddMesh(DocumentAccess2.GetObjects(doc), DimensionlessMesh, myobjattrs)
      AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(6744))
      Dim InsoleFaceCrvGuid As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveCollector.GetCurve(WhatLast), myobjattrs)
      Dim ProjectedOutline As Curve = CurveFactory.Project(InsoleOutlineSource.GetCurve(WhatLast), PlaneFactory2.GetWorldXY())
      AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(6590))
      Dim InsoleOutlineGuid As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), InsoleOutlineSource.GetCurve(WhatLast), myobjattrs)
      AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(11046))
      Dim ProjectedOutlineGuid As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), ProjectedOutline, myobjattrs)
      ' Script 11010 runs with the named objects in place. Then both outline ids go to
      ' ObjectAddOperator.Select. The geometry read back afterwards comes from the document by id,
      ' so it reflects any change the script made.
      CommandPrompt2.RunScript(StringTable.GetString(11010), False)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), InsoleOutlineGuid, True)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), ProjectedOutlineGuid, True)
      Dim InsoleFaceCrv As Curve = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), InsoleFaceCrvGuid)), Curve)
      Dim InsoleMeshObject As Mesh = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), insolemeshGuid)), Mesh)
      Dim DimensionlessMeshObject As Mesh = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), DimensionlessMeshGuid)), Mesh)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), DimensionlessMeshGuid, True)
      Dim CenterGuid As Guid = ObjectFinder.FindByName(doc, StringTable.GetString(6673))
      Dim CenterCrv As Curve = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CenterGuid)), Curve)
      CheckPt = AnchorPointReader.GetEnd(InsoleTopSource.GetCurve(WhatLast))
      Dim TopZ As Double = CoordinateZ.GetZ(CheckPt)
      Dim BoxMinX As Double = IntTable.GetDouble(11)
      Dim BoxMinY As Double = IntTable.GetDouble(11)
      Dim BoxMinZ As Double = TopZ
      CheckPt = InsoleExtentSource.GetPoint(WhatLast)
      ' The box runs from IntTable.GetDouble(11) in X and Y and from the insole top curve's end Z,
      ' up to the insole extent point's X and IntTable.GetDouble(12) in Y and Z. The mesh
      ' difference removes that region. The first World XY outline of the first result becomes the
      ' insole curve.
      Dim CutBox As BoundingBox = New BoundingBox(BoxMinX, BoxMinY, BoxMinZ, PointXReader2.GetX(CheckPt), IntTable.GetDouble(12), IntTable.GetDouble(12))
      Dim BoxMeshes As Mesh() = MeshFactory.CreateFromBrep(BoxBrepFactory.Create(CutBox))
      Dim BoxMesh As Mesh = New Mesh()
      For Each BoxPart As Mesh In BoxMeshes
        MeshAppender.Append(BoxMesh, BoxPart)
      Next
      Dim DifferenceFirst(0) As Mesh
      DifferenceFirst(0) = DimensionlessMeshObject
      Dim DifferenceSecond(0) As Mesh
      DifferenceSecond(0) = BoxMesh
      Dim BooleanResult As Result = Result.[Nothing]
      ' Only the first result of the difference is used. The difference must produce at least one
      ' mesh, and that mesh at least one outline.
      Dim LowerMesh As Mesh = MeshBooleanDifference.Compute(DifferenceFirst, DifferenceSecond, Nothing, BooleanResult)(0)
      InsoleCurveSetter.SetCurve(SingletonHolder455.GetPlugin(), PolylineCurveConverter.ToCurve(MeshOutlineFactory.GetOutlines(LowerMesh, PlaneFactory2.GetWorldXY())(0)))
      AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(10763))
      InsoleCurveIdSetter.SetId(SingletonHolder455.GetPlugin(), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), InsoleCurveGetter.GetCurve(SingletonHolder455.GetPlugin()), myobjattrs))
      CheckPt = PointReader.GetStart(CenterCrv)
      Dim BaseStartX As Double = PointXReader2.GetX(CheckPt)
      CheckPt = PointReader.GetStart(CenterCrv)
      ' The base line keeps the center curve's end X and Y but sets Z to 0. It stays in memory and
      ' is added as an unnamed line, and its midpoint later decides the insole curve's
      ' translation.
      Dim BaseStart As Point3d = New Point3d(BaseStartX, PointYReader2.GetY(CheckPt), 0)
      CheckPt = AnchorPointReader.GetEnd(CenterCrv)
      Dim BaseEndX As Double = PointXReader2.GetX(CheckPt)
      CheckPt = AnchorPointReader.GetEnd(CenterCrv)
      Dim BaseLine As Line = New Line(BaseStart, New Point3d(BaseEndX, PointYReader2.GetY(CheckPt), 0))
      Dim BaseLineGuid As Guid = PlainLineAdder.AddLine(DocumentAccess2.GetObjects(doc), BaseLine)
      ' The script text is built around the last's name. Afterwards the center line is looked up
      ' again by name and its id stored, because the script may have replaced the object.
      CommandPrompt2.RunScript(StringTable.GetString(10668) & LastNameSource.GetName(WhatLast) & StringTable.GetString(10701), False)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), OutlineLineGuid, True)
      CenterLineIdSetter.SetId(SingletonHolder455.GetPlugin(), ObjectFinder.FindByName(doc, StringTable.GetString(6673)))
      Dim CenterLineCrv As Curve = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()))), Curve)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), InsoleFaceCrvGuid, True)
      Dim TopCurveGuid As Guid = ObjectFinder.FindByName(doc, StringTable.GetString(6744))
      Dim TopCurve As Curve = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), TopCurveGuid)), Curve)
      CommandPrompt2.RunScript(StringTable.GetString(10611), False)
      ' If the top curve is taller in Y than wide in X, it is rotated by IntTable.GetDouble(129)
      ' about its box centre. The same transform goes to the center line and top curve objects,
      ' and the center curve is re-read after the move.
      Dim TopBox As BoundingBox = BoundingBoxFactory.Create(TopCurve, True)
      Dim AlignXform As Transform
      CheckPt = BoundingBoxCurveReader.GetMax(TopBox)
      Dim TopMaxX As Double = PointXReader2.GetX(CheckPt)
      CheckPt = BoundingBoxMin.GetMin(TopBox)
      Dim TopSizeX As Double = TopMaxX - PointXReader2.GetX(CheckPt)
      CheckPt = BoundingBoxCurveReader.GetMax(TopBox)
      Dim TopMaxY As Double = PointYReader2.GetY(CheckPt)
      CheckPt = BoundingBoxMin.GetMin(TopBox)
      If TopSizeX < TopMaxY - PointYReader2.GetY(CheckPt) Then
        AlignXform = AxisRotationFactory.Create(IntTable.GetDouble(129), NullVectorSource.GetVector(), MidpointCalculator.Between(BoundingBoxMin.GetMin(TopBox), BoundingBoxCurveReader.GetMax(TopBox)))
        BrepEditor.Apply(TopCurve, AlignXform)
        ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()), AlignXform, True)
        CenterLineCrv = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()))), Curve)
        ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), TopCurveGuid, AlignXform, True)
      End If
      CheckBox = BoundingBoxFactory.Create(TopCurve, True)
      CheckPt = BoundingBoxMin.GetMin(CheckBox)
      Dim MinX As Double = PointXReader2.GetX(CheckPt)
      CheckBox = BoundingBoxFactory.Create(TopCurve, True)
      CheckPt = BoundingBoxCurveReader.GetMax(CheckBox)
      Dim MaxX As Double = PointXReader2.GetX(CheckPt)
      Dim MaxXPt As Point3d = New Point3d(MaxX, 0, 0)
      Dim MinXPt As Point3d = New Point3d(MinX, 0, 0)
      Dim MidPt As Point3d = CurveParameterPoint.PointAt(CenterLineCrv, CurveLengthCalculator.GetLength(CenterLineCrv) / IntTable.GetDouble(1))
      ' The center line's midpoint is taken at half its length, through IntTable.GetDouble(1). If
      ' that point is nearer the top curve's min-X point on the X axis than its max-X point, a
      ' second rotation by IntTable.GetDouble(31) turns the pair around. That rotation uses the
      ' centre of TopBox, taken before any first rotation.
      If PointDistance.Between(MidPt, MinXPt) < PointDistance.Between(MidPt, MaxXPt) Then
        AlignXform = AxisRotationFactory.Create(IntTable.GetDouble(31), NullVectorSource.GetVector(), MidpointCalculator.Between(BoundingBoxMin.GetMin(TopBox), BoundingBoxCurveReader.GetMax(TopBox)))
        BrepEditor.Apply(TopCurve, AlignXform)
        ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()), AlignXform, True)
        CenterLineCrv = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()))), Curve)
        ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), TopCurveGuid, AlignXform, True)
      End If
      Dim RightPt As Point3d
      Dim LeftPt As Point3d
      CheckPt = AnchorPointReader.GetEnd(CenterLineCrv)
      Dim EndX As Double = PointXReader2.GetX(CheckPt)
      CheckPt = PointReader.GetStart(CenterLineCrv)
      ' RightPt is whichever center-line end has the larger X, and LeftPt is the other end.
      If EndX > PointXReader2.GetX(CheckPt) Then
        RightPt = AnchorPointReader.GetEnd(CenterLineCrv)
        LeftPt = PointReader.GetStart(CenterLineCrv)
      Else
        RightPt = PointReader.GetStart(CenterLineCrv)
        LeftPt = AnchorPointReader.GetEnd(CenterLineCrv)
      End If
      ' For lasts that CurveAnalyzer.IsLeft does not report, the pair is mirrored when the right
      ' end lies below the left end in Y. For left lasts it is mirrored when the right end lies
      ' above. After this the slope of the center line has a set sign for each foot.
      If Not CurveAnalyzer.IsLeft(WhatLast) Then
        If PointYReader2.GetY(RightPt) < PointYReader2.GetY(LeftPt) Then
          AlignXform = ShellHolder017.Mirror(CurveOptionFactory.GetPlane())
          ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()), AlignXform, True)
          CenterLineCrv = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()))), Curve)
          ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), TopCurveGuid, AlignXform, True)
        End If
      Else
        If PointYReader2.GetY(RightPt) > PointYReader2.GetY(LeftPt) Then
          AlignXform = ShellHolder017.Mirror(CurveOptionFactory.GetPlane())
          ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()), AlignXform, True)
          CenterLineCrv = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()))), Curve)
          ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), TopCurveGuid, AlignXform, True)
        End If
      End If
      Dim TopSolidGuid As Guid = Nothing
      Dim InsoleSolidGuid As Guid = Nothing
      ' For solid output, the top curve is read again from the document, extruded along Z by
      ' IntTable.GetDouble(8) and capped.
      If SolidFlagCheck.IsSolid(WhatLast) Then
        TopCurve = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), TopCurveGuid)), Curve)
        Dim TopSolid As Brep = BrepSelector2.CreateBrep(SurfaceExtruder.Extrude(TopCurve, New Vector3d(0, 0, IntTable.GetDouble(8))))
        TopSolid = BrepCapper.Cap(TopSolid, IntTable.GetDouble(16))
        AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(10469))
        TopSolidGuid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), TopSolid, myobjattrs)
      End If
      ' The cutter is the base line extended at both ends by IntTable.GetDouble(29). It is moved
      ' to Z = IntTable.GetDouble(11) and extruded up by IntTable.GetDouble(34), forming a wall
      ' that crosses the insole curve.
      Dim CutterCrv As NurbsCurve = CurveConverter4.ToNurbs(CurveExtender.Extend(CurveConverter2.ToCurve(BaseLine), CurveEnd.Both, IntTable.GetDouble(29), CurveExtensionStyle.Line))
      SurfaceSetter.Translate(CutterCrv, New Vector3d(0, 0, IntTable.GetDouble(11)))
      Dim CutterBrep As Brep = BrepSelector2.CreateBrep(SurfaceExtruder.Extrude(CutterCrv, New Vector3d(0, 0, IntTable.GetDouble(34))))
      Dim HitCurve As Curve = InsoleCurveGetter.GetCurve(SingletonHolder455.GetPlugin())
      Dim HitBrep As Brep = CutterBrep
      Dim HitTolerance As Double = IntTable.GetDouble(16)
      Dim HitCurves As Curve() = Nothing
      Dim HitPoints As Point3d() = Nothing
      CurveSplitter4.Intersect(HitCurve, HitBrep, HitTolerance, HitCurves, HitPoints)
      ' HitLength is the distance between the first two intersection points, so the insole curve
      ' must cross the cutter wall at least twice.
      Dim HitLength As Double = PointDistance.Between(HitPoints(0), HitPoints(1))
      Dim InsoleBox As BoundingBox = BoundingBoxFactory.Create(InsoleCurveGetter.GetCurve(SingletonHolder455.GetPlugin()), True)
      Dim InsoleCenter As Point3d = MidpointCalculator.Between(BoundingBoxMin.GetMin(InsoleBox), BoundingBoxCurveReader.GetMax(InsoleBox))
      ' Each ratio is a target size over a measured size. For example, an insole length of 260
      ' over a hit length of 250 gives 1.04, and a width of 100 over a measured X extent of 80
      ' gives 1.25. The scale is applied about the insole box centre, with IntTable.GetDouble(21)
      ' as the third factor.
      Dim LengthRatio As Double = InsoleLengthSource.GetLength(WhatLast) / HitLength
      CheckPt = BoundingBoxCurveReader.GetMax(InsoleBox)
      Dim InsoleMaxX As Double = PointXReader2.GetX(CheckPt)
      CheckPt = BoundingBoxMin.GetMin(InsoleBox)
      Dim InsoleWidth As Double = InsoleMaxX - PointXReader2.GetX(CheckPt)
      Dim WidthRatio As Double = InsoleWidthSource.GetWidth(WhatLast) / InsoleWidth
      Dim ScaleXform As Transform = PlaneFactory.Scale(New Plane(InsoleCenter, NullVectorSource.GetVector()), WidthRatio, LengthRatio, IntTable.GetDouble(21))
      ' The insole curve id is found again by its name, StringTable.GetString(10763), and the
      ' scale is applied to that document object. The stored curve and the top curve are then
      ' re-read, so the later steps use the scaled geometry.
      InsoleCurveIdSetter.SetId(SingletonHolder455.GetPlugin(), ObjectFinder.FindByName(doc, StringTable.GetString(10763)))
      ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), InsoleCurveIdGetter.GetId(SingletonHolder455.GetPlugin()), ScaleXform, True)
      InsoleCurveSetter.SetCurve(SingletonHolder455.GetPlugin(), TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), InsoleCurveIdGetter.GetId(SingletonHolder455.GetPlugin()))), Curve))
      TopCurveSetter.SetCurve(SingletonHolder455.GetPlugin(), TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), TopCurveGuid)), Curve))
      Dim CenterLineCurve As Curve = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()))), Curve)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()), True)
      ' The stored center line runs from the curve's end to its start, which reverses its
      ' direction. It is added as a new named line and its id replaces the one stored before.
      CenterLineSetter.SetLine(SingletonHolder455.GetPlugin(), New Line(AnchorPointReader.GetEnd(CenterLineCurve), PointReader.GetStart(CenterLineCurve)))
      AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(6673))
      CenterLineIdSetter.SetId(SingletonHolder455.GetPlugin(), LineAdder.AddLine(DocumentAccess2.GetObjects(doc), CenterLineGetter.GetLine(SingletonHolder455.GetPlugin()), myobjattrs))
      Dim CenterLineCopy As Line = CenterLineGetter.GetLine(SingletonHolder455.GetPlugin())
      Dim CenterLineStart As Point3d = PointReader.GetStart(CurveConverter2.ToCurve(CenterLineCopy))
      CenterLineCopy = CenterLineGetter.GetLine(SingletonHolder455.GetPlugin())
      ' The translation carries the base line's midpoint onto the center line's midpoint. It is
      ' applied in memory to the stored insole curve and to BaseLine. The older insole curve
      ' object and the base line object go to ObjectAddOperator.Select.
      Dim CenterMid As Point3d = MidpointCalculator.Between(CenterLineStart, AnchorPointReader.GetEnd(CurveConverter2.ToCurve(CenterLineCopy)))
      Dim BaseMid As Point3d = MidpointCalculator.Between(PointReader.GetStart(CurveConverter2.ToCurve(BaseLine)), AnchorPointReader.GetEnd(CurveConverter2.ToCurve(BaseLine)))
      AlignXform = TransformFactory.Translation(CurveFactory2.Subtract(CenterMid, BaseMid))
      BrepEditor.Apply(InsoleCurveGetter.GetCurve(SingletonHolder455.GetPlugin()), AlignXform)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), InsoleCurveIdGetter.GetId(SingletonHolder455.GetPlugin()), True)
      AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(10763))
      LineTransformer.Apply(BaseLine, AlignXform)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), BaseLineGuid, True)
      ' A non-solid run adds the moved insole curve as a new object and stores its id. A solid run
      ' extrudes it by IntTable.GetDouble(8), caps it and adds the result, leaving the stored id
      ' unchanged.
      If Not SolidFlagCheck.IsSolid(WhatLast) Then
        InsoleCurveIdSetter.SetId(SingletonHolder455.GetPlugin(), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), InsoleCurveGetter.GetCurve(SingletonHolder455.GetPlugin()), myobjattrs))
      Else
        Dim InsoleSolid As Brep = BrepSelector2.CreateBrep(SurfaceExtruder.Extrude(InsoleCurveGetter.GetCurve(SingletonHolder455.GetPlugin()), New Vector3d(0, 0, IntTable.GetDouble(8))))
        InsoleSolid = BrepCapper.Cap(InsoleSolid, IntTable.GetDouble(16))
        AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(10273))
        InsoleSolidGuid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), InsoleSolid, myobjattrs)
      End If
      ' The medial line is vertical at the insole box's min X and the lateral line at its max X;
      ' both span the box's Y range at Z = 0. For example, a box with X from 10 to 90 and Y from
      ' -5 to 250 gives (10,-5)-(10,250) and (90,-5)-(90,250).
      CheckBox = BoundingBoxFactory.Create(InsoleCurveGetter.GetCurve(SingletonHolder455.GetPlugin()), True)
      CheckPt = BoundingBoxMin.GetMin(CheckBox)
      Dim OutlineMinX As Double = PointXReader2.GetX(CheckPt)
      CheckBox = BoundingBoxFactory.Create(InsoleCurveGetter.GetCurve(SingletonHolder455.GetPlugin()), True)
      CheckPt = BoundingBoxCurveReader.GetMax(CheckBox)
      Dim OutlineMaxX As Double = PointXReader2.GetX(CheckPt)
      CheckBox = BoundingBoxFactory.Create(InsoleCurveGetter.GetCurve(SingletonHolder455.GetPlugin()), True)
      CheckPt = BoundingBoxCurveReader.GetMax(CheckBox)
      Dim OutlineMaxY As Double = PointYReader2.GetY(CheckPt)
      CheckBox = BoundingBoxFactory.Create(InsoleCurveGetter.GetCurve(SingletonHolder455.GetPlugin()), True)
      CheckPt = BoundingBoxMin.GetMin(CheckBox)
      Dim OutlineMinY As Double = PointYReader2.GetY(CheckPt)
      MedialLineSetter.SetLine(SingletonHolder455.GetPlugin(), New Line(New Point3d(OutlineMinX, OutlineMinY, 0), New Point3d(OutlineMinX, OutlineMaxY, 0)))
      AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(10345))
      MedialLineIdSetter.SetId(SingletonHolder455.GetPlugin(), LineAdder.AddLine(DocumentAccess2.GetObjects(doc), MedialLineGetter.GetLine(SingletonHolder455.GetPlugin()), myobjattrs))
      LateralLineSetter.SetLine(SingletonHolder455.GetPlugin(), New Line(New Point3d(OutlineMaxX, OutlineMinY, 0), New Point3d(OutlineMaxX, OutlineMaxY, 0)))
      AttributeNameSetter.SetName(myobjattrs, StringTable.GetString(10354))
      LateralLineIdSetter.SetId(SingletonHolder455.GetPlugin(), LineAdder.AddLine(DocumentAccess2.GetObjects(doc), LateralLineGetter.GetLine(SingletonHolder455.GetPlugin()), myobjattrs))
      ' Every stored id is shifted by -width times IntTable.GetDouble(45) along X and replaced
      ' with the id the transform returns. RunCommand uses the same factor for the upper
      ' placements.
      Dim ShiftXform As Transform = TranslationFactory.Create(-LastWidthSource.GetWidth(WhatLast) * IntTable.GetDouble(45), 0, 0)
      CenterLineIdSetter.SetId(SingletonHolder455.GetPlugin(), ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), CenterLineIdGetter.GetId(SingletonHolder455.GetPlugin()), ShiftXform, True))
      InsoleCurveIdSetter.SetId(SingletonHolder455.GetPlugin(), ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), InsoleCurveIdGetter.GetId(SingletonHolder455.GetPlugin()), ShiftXform, True))
      MedialLineIdSetter.SetId(SingletonHolder455.GetPlugin(), ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), MedialLineIdGetter.GetId(SingletonHolder455.GetPlugin()), ShiftXform, True))
      LateralLineIdSetter.SetId(SingletonHolder455.GetPlugin(), ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), LateralLineIdGetter.GetId(SingletonHolder455.GetPlugin()), ShiftXform, True))
      BaseLineGuid = ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), BaseLineGuid, ShiftXform, True)
      TopCurveGuid = ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), TopCurveGuid, ShiftXform, True)
      TopSolidGuid = ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), TopSolidGuid, ShiftXform, True)
      InsoleSolidGuid = ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), InsoleSolidGuid, ShiftXform, True)
    End Sub

    ''' <summary>
    ''' Fills the wall properties from the current last. Lasts that are not Mtp set only
    ''' LastWallsNoAnkle. Mtp lasts set LastWallsWithAnkle and LastWallsNoAnkle, and also
    ''' LastWallsJustAnkle when SubD is enabled.
    ''' </summary>
    Public Sub PrepareLastWalls(Doc As RhinoDoc)
      Dim WhatLast As Last = SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())
      Dim WhatInsert As Insert = SingletonHolder457.GetCurrentInsert(SingletonHolder455.GetPlugin())
      Dim SplitLastHoldQuad As QuadRemeshParameters = New QuadRemeshParameters()
      ' The same quad-remesh settings are reused for each remesh in this method: the last's own
      ' quad count, with adaptive sizing off.
      QuadCountSetter.SetCount(SplitLastHoldQuad, QuadCountSource.GetCount(WhatLast))
      AdaptiveSizeSetter.SetAdaptive(SplitLastHoldQuad, False)
      Dim PieceBox As BoundingBox
      Dim PiecePt As Point3d
      If Not CurveClassifier.IsMtp(WhatLast) Then
        If Not SubDEnabledCheck.IsEnabled(WhatLast) Then
          LastWallsNoAnkle = BrepDuplicator.Duplicate(WallSurfaceSource.GetBrep(WhatLast))
          ' The wall brep is quad-remeshed, turned into a SubD with interior creases and converted
          ' back to a brep. The result replaces the copied surface.
          Dim SplitLastHoldMesh As Mesh = QuadRemesher.Remesh(LastWallsNoAnkle, SplitLastHoldQuad)
          Dim SplitLastHoldOptions As SubDCreationOptions = New SubDCreationOptions()
          SubDOptionSetter.SetInteriorCreases(SplitLastHoldOptions, True)
          Dim SplitLastHoldSubD As SubD = SubDFromMesh.Create(SplitLastHoldMesh, SplitLastHoldOptions)
          LastWallsNoAnkle = SubDToBrep.Convert(SplitLastHoldSubD)
          ' For a truncated last the walls are split by the insert's splitter brep. Of the first
          ' two pieces, the one whose box reaches higher in Z is kept. The same rule is used for
          ' each truncated split in this method.
          If FlagSettingsReader.IsTruncated(WhatLast) Then
            Dim SplitLastHoldjoinSrfA As Brep() = BrepSplitter.Split(LastWallsNoAnkle, InsertSplitterSource.GetBrep(WhatInsert), IntTable.GetDouble(16))
            PieceBox = BoundingBoxFactory.Create(SplitLastHoldjoinSrfA(0), True)
            PiecePt = BoundingBoxCurveReader.GetMax(PieceBox)
            Dim FirstTopZ As Double = CoordinateZ.GetZ(PiecePt)
            PieceBox = BoundingBoxFactory.Create(SplitLastHoldjoinSrfA(1), True)
            PiecePt = BoundingBoxCurveReader.GetMax(PieceBox)
            If FirstTopZ > CoordinateZ.GetZ(PiecePt) Then
              LastWallsNoAnkle = SplitLastHoldjoinSrfA(0)
            Else
              LastWallsNoAnkle = SplitLastHoldjoinSrfA(1)
            End If
          End If
        Else
          ' With SubD enabled, the walls come from SplitSubDAtCreasesToGetWalls. That returns
          ' Nothing when no split piece has positive height, and the cast passes Nothing through.
          LastWallsNoAnkle = CType(SplitSubDAtCreasesToGetWalls(Doc), Brep)
        End If
        Return
      End If
      ' Mtp without SubD builds the ankle walls and the no-ankle walls the same way. Each is
      ' remeshed, turned into a SubD, converted back and optionally truncated.
      If Not SubDEnabledCheck.IsEnabled(WhatLast) Then
        LastWallsWithAnkle = BrepDuplicator.Duplicate(AnkleWallSurfaceSource.GetBrep(WhatLast))
        Dim AnkleMesh As Mesh = QuadRemesher.Remesh(LastWallsWithAnkle, SplitLastHoldQuad)
        Dim AnkleOptions As SubDCreationOptions = New SubDCreationOptions()
        SubDOptionSetter.SetInteriorCreases(AnkleOptions, True)
        Dim AnkleSubD As SubD = SubDFromMesh.Create(AnkleMesh, AnkleOptions)
        LastWallsWithAnkle = SubDToBrep.Convert(AnkleSubD)
        If FlagSettingsReader.IsTruncated(WhatLast) Then
          Dim AnklePieces As Brep() = BrepSplitter.Split(LastWallsWithAnkle, InsertSplitterSource.GetBrep(WhatInsert), IntTable.GetDouble(16))
          PieceBox = BoundingBoxFactory.Create(AnklePieces(0), True)
          PiecePt = BoundingBoxCurveReader.GetMax(PieceBox)
          Dim AnkleTopZ As Double = CoordinateZ.GetZ(PiecePt)
          PieceBox = BoundingBoxFactory.Create(AnklePieces(1), True)
          PiecePt = BoundingBoxCurveReader.GetMax(PieceBox)
          If AnkleTopZ > CoordinateZ.GetZ(PiecePt) Then
            LastWallsWithAnkle = AnklePieces(0)
          Else
            LastWallsWithAnkle = AnklePieces(1)
          End If
        End If
        LastWallsNoAnkle = BrepDuplicator.Duplicate(WallSurfaceSource.GetBrep(WhatLast))
        AnkleMesh = QuadRemesher.Remesh(LastWallsNoAnkle, SplitLastHoldQuad)
        AnkleOptions = New SubDCreationOptions()
        SubDOptionSetter.SetInteriorCreases(AnkleOptions, True)
        AnkleSubD = SubDFromMesh.Create(AnkleMesh, AnkleOptions)
        LastWallsNoAnkle = SubDToBrep.Convert(AnkleSubD)
        If FlagSettingsReader.IsTruncated(WhatLast) Then
          Dim NoAnklePieces As Brep() = BrepSplitter.Split(LastWallsNoAnkle, InsertSplitterSource.GetBrep(WhatInsert), IntTable.GetDouble(16))
          PieceBox = BoundingBoxFactory.Create(NoAnklePieces(0), True)
          PiecePt = BoundingBoxCurveReader.GetMax(PieceBox)
          Dim NoAnkleTopZ As Double = CoordinateZ.GetZ(PiecePt)
          PieceBox = BoundingBoxFactory.Create(NoAnklePieces(1), True)
          PiecePt = BoundingBoxCurveReader.GetMax(PieceBox)
          If NoAnkleTopZ > CoordinateZ.GetZ(PiecePt) Then
            LastWallsNoAnkle = NoAnklePieces(0)
          Else
            LastWallsNoAnkle = NoAnklePieces(1)
          End If
        End If
        Return
      End If
      ' Mtp with SubD takes the tallest crease-split piece as the ankle walls. It then cuts that
      ' piece with the ankle surface, which is grown by IntTable.GetDouble(64) on every side so it
      ' crosses the walls fully.
      LastWallsWithAnkle = CType(SplitSubDAtCreasesToGetWalls(Doc), Brep)
      Dim AnkleSrf As Surface = FaceExtractor.GetFace(BrepAccess.GetFaces(AnkleSurfaceSource.GetBrep(WhatLast)), 0)
      AnkleSrf = IsoCurveFactory.Extend(AnkleSrf, IsoStatus.East, IntTable.GetDouble(64), False)
      AnkleSrf = IsoCurveFactory.Extend(AnkleSrf, IsoStatus.West, IntTable.GetDouble(64), False)
      AnkleSrf = IsoCurveFactory.Extend(AnkleSrf, IsoStatus.South, IntTable.GetDouble(64), False)
      AnkleSrf = IsoCurveFactory.Extend(AnkleSrf, IsoStatus.North, IntTable.GetDouble(64), False)
      Dim AnkleCutter As Brep = BrepSelector2.CreateBrep(SurfaceRebuilder.Rebuild(AnkleSrf, 3, 3, 10, 10))
      Dim WallPieces As Brep() = BrepSplitter.Split(LastWallsWithAnkle, AnkleCutter, IntTable.GetDouble(16))
      PieceBox = BoundingBoxFactory.Create(WallPieces(0), True)
      PiecePt = BoundingBoxCurveReader.GetMax(PieceBox)
      Dim WallTopZ As Double = CoordinateZ.GetZ(PiecePt)
      PieceBox = BoundingBoxFactory.Create(WallPieces(1), True)
      PiecePt = BoundingBoxCurveReader.GetMax(PieceBox)
      ' Of the first two pieces, the lower-topped one becomes LastWallsNoAnkle and the
      ' higher-topped one LastWallsJustAnkle.
      If WallTopZ < CoordinateZ.GetZ(PiecePt) Then
        LastWallsNoAnkle = WallPieces(0)
        LastWallsJustAnkle = WallPieces(1)
      Else
        LastWallsNoAnkle = WallPieces(1)
        LastWallsJustAnkle = WallPieces(0)
      End If
    End Sub

    ''' <summary>
    ''' Chooses one piece of SplitBody, or all of it when Splitter is Nothing, and trims it at the
    ''' heel cut. It remeshes the piece and runs scripts that produce a flat mesh and its curves. It
    ''' rotates the result by the layout angle, moves it by XformToFinalPosition, adds curves, an
    ''' outline and an optional solid, and returns the mesh outline as it was before that final
    ''' move.
    ''' </summary>
    Public Function FlattenUpperPiece(doc As RhinoDoc, SplitBody As Brep, Name As String, Splitter As Brep, VectorToRetentionPiece As Vector3d, XformToFinalPosition As Transform) As Polyline
      Dim WhatInsert As Insert = SingletonHolder457.GetCurrentInsert(SingletonHolder455.GetPlugin())
      Dim WhatLast As Last = SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())
      Dim MovedPiece As Brep
      Dim CutPiecesBBox As BoundingBox
      If Splitter IsNot Nothing Then
        Dim CutPieces As Brep()
        If Not CurveClassifier.IsMtp(WhatLast) Then
          CutPieces = BrepSplitter.Split(SplitBody, Splitter, IntTable.GetDouble(16))
        Else
          CutPieces = BrepSplitter.Split(SplitBody, Splitter, IntTable.GetDouble(16))
        End If
        CutPiecesBBox = BoundingBoxFactory.Create(CutPieces(1), True)
        Dim CutPiecesTopbBoxPt As Point3d = BoundingBoxCenter.GetCenter(CutPiecesBBox)
        CutPiecesBBox = BoundingBoxFactory.Create(CutPieces(0), True)
        Dim CutPiecesMagnitudeVector As Vector3d = CurveFactory2.Subtract(CutPiecesTopbBoxPt, BoundingBoxCenter.GetCenter(CutPiecesBBox))
        ' The dot product compares (centre of piece 1 minus centre of piece 0) with
        ' VectorToRetentionPiece. For example, centres (0,5,0) and (0,-5,0) with retention vector
        ' (0,1,0) give 10 > 0, so piece 1 is kept. A zero or negative result keeps piece 0.
        Dim DotProductMatch As Double = VectorAxisClassifierA.GetX(CutPiecesMagnitudeVector) * VectorAxisClassifierA.GetX(VectorToRetentionPiece) + VectorAxisClassifierB.GetY(CutPiecesMagnitudeVector) * VectorAxisClassifierB.GetY(VectorToRetentionPiece) + VectorAxisClassifierC.GetZ(CutPiecesMagnitudeVector) * VectorAxisClassifierC.GetZ(VectorToRetentionPiece)
        If DotProductMatch > 0 Then
          MovedPiece = CutPieces(1) 'top
        Else
          MovedPiece = CutPieces(0) 'bot
        End If
      Else
        ' Without a splitter, a copy of the whole body is used, so the caller's brep is not
        ' changed by the later trims.
        MovedPiece = BrepDuplicator.Duplicate(SplitBody)
      End If
      Dim ShoeStartZeroPt As Point3d
      If CurveMeasurer.HasHeelCut(WhatLast) Then
        ShoeStartZeroPt = PointReader.GetStart(HeelCurveSource.GetCurve(WhatLast))
        Dim StartZeroX As Double = PointXReader2.GetX(ShoeStartZeroPt) - AreaCalculator.GetHeelCut(WhatLast)
        ShoeStartZeroPt = PointReader.GetStart(HeelCurveSource.GetCurve(WhatLast))
        Dim StartZeroY As Double = PointYReader2.GetY(ShoeStartZeroPt)
        ShoeStartZeroPt = PointReader.GetStart(HeelCurveSource.GetCurve(WhatLast))
        Dim StartZeroPt As Point3d = New Point3d(StartZeroX, StartZeroY, CoordinateZ.GetZ(ShoeStartZeroPt))
        Dim UpwardVector As Plane = New Plane(StartZeroPt, DefaultPlaneFactory.GetNormal())
        Dim AboutZeroRay As Brep = PlaneSurfaceFactory.CreateBrep(New PlaneSurface(UpwardVector, New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)), New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12))))
        Dim AboutZeroRayCrv As Brep() = BrepSplitter.Split(MovedPiece, AboutZeroRay, IntTable.GetDouble(16))
        CutPiecesBBox = BoundingBoxFactory.Create(AboutZeroRayCrv(0), True)
        ShoeStartZeroPt = BoundingBoxCurveReader.GetMax(CutPiecesBBox)
        Dim FirstMaxX As Double = PointXReader2.GetX(ShoeStartZeroPt)
        CutPiecesBBox = BoundingBoxFactory.Create(AboutZeroRayCrv(1), True)
        ShoeStartZeroPt = BoundingBoxCurveReader.GetMax(CutPiecesBBox)
        ' Like the insole, the piece behind the chop toe's plane (smaller max X) is kept.
        If FirstMaxX < PointXReader2.GetX(ShoeStartZeroPt) Then
          MovedPiece = AboutZeroRayCrv(0)
        Else
          MovedPiece = AboutZeroRayCrv(1)
        End If
      End If
      Dim qrp As QuadRemeshParameters = New QuadRemeshParameters()
      ' The quad count here is the last's count unscaled, while the insole uses four times it.
      QuadCountSetter.SetCount(qrp, QuadCountSource.GetCount(WhatLast))
      AdaptiveSizeSetter.SetAdaptive(qrp, False)
      Dim BrepAsMesh2 As Mesh = QuadRemesher.Remesh(MovedPiece, qrp)
      Dim MeshForClosest As Mesh = BrepAsMesh2
      CutPiecesBBox = BoundingBoxFactory.Create(BrepAsMesh2, True)
      ' The normal at the mesh point nearest the box centre stands for the whole mesh. When
      ' VectorAngleCalculator.Compute gives a negative value for that normal and the retention
      ' vector, the mesh normals are flipped.
      Dim FatomRightClosestMeshPt As MeshPoint = MeshPointFinder.ClosestMeshPoint(MeshForClosest, BoundingBoxCenter.GetCenter(CutPiecesBBox), IntTable.GetDouble(24))
      Dim FatomRightClosestNormal As Vector3d = MeshPointNormal.GetNormal(FatomRightClosestMeshPt)
      Dim FatomRightpptoVect As Double = VectorAngleCalculator.Compute(FatomRightClosestNormal, VectorToRetentionPiece)
      If FatomRightpptoVect < 0 Then MeshNormalFlipper.Flip(BrepAsMesh2, True, True, True)
      Dim JustGenericName As New ObjectAttributes

      ' When QuestionFlagCheck or HoleTreeCheck is set, layout curves are sorted before the mesh
      ' is added. With a splitter, a temporary copy named "CutPiecesBot" is added, script 9139
      ' runs, and each selected curve is classified by which side of the splitter its box centre
      ' lies on.
      If QuestionFlagCheck.IsSet(WhatLast) Or HoleTreeCheck.IsSet(WhatLast) Then
        If Splitter IsNot Nothing Then
          AttributeNameSetter.SetName(JustGenericName, "CutPiecesBot")
          Dim TempCuttingSplitterGuid As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), Splitter, JustGenericName)
          CommandPrompt2.RunScript(StringTable.GetString(9139), False)
          Dim TrimCrvEnum As IEnumerable(Of RhinoObject) = SelectionReader.GetSelected(DocumentAccess2.GetObjects(doc), False, False)
          For Each PieceECrv As RhinoObject In TrimCrvEnum
            Dim PieceCrv As Curve = TryCast(DimensionCaster.GetGeometry(PieceECrv), Curve)
            If PieceCrv Is Nothing Then Continue For
            CutPiecesBBox = BoundingBoxFactory.Create(PieceCrv, True)
            Dim FatCrvPt As Point3d = BoundingBoxCenter.GetCenter(CutPiecesBBox)
            ' The vector from the closest splitter point to the curve's box centre is dotted with
            ' the retention vector. A positive result renames the curve to Name plus "FlatUpper";
            ' otherwise its id goes to ObjectAddOperator.Select. Objects that are not curves are
            ' skipped.
            Dim FatOtherClosestPt As Point3d = BrepClosestPointFinder.ClosestPoint(Splitter, FatCrvPt)
            Dim FatAVect As Vector3d = CurveFactory2.Subtract(FatCrvPt, FatOtherClosestPt)
            Dim FatMatchngVect As Double = VectorAxisClassifierA.GetX(FatAVect) * VectorAxisClassifierA.GetX(VectorToRetentionPiece) + VectorAxisClassifierB.GetY(FatAVect) * VectorAxisClassifierB.GetY(VectorToRetentionPiece) + VectorAxisClassifierC.GetZ(FatAVect) * VectorAxisClassifierC.GetZ(VectorToRetentionPiece)
            If FatMatchngVect > 0 Then 'top
              AttributeNameSetter.SetName(ObjectAccessor.GetAttributes(PieceECrv), Name & "FlatUpper")
            Else 'bot
              ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), ObjectIdGetter.GetId(PieceECrv), True)
            End If
            ' CommitChanges writes the renamed attributes back to the document object. Without it,
            ' the new name would stay only on the in-memory attributes.
            ObjectRemover.Commit(PieceECrv)
          Next
          ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), TempCuttingSplitterGuid, True)
        Else
          ' Without a splitter, script 9005 runs and every selected object is renamed to Name plus
          ' "FlatUpper", with no side test.
          CommandPrompt2.RunScript(StringTable.GetString(9005), False)
          Dim TrimCrvEnum As IEnumerable(Of RhinoObject) = SelectionReader.GetSelected(DocumentAccess2.GetObjects(doc), False, False)
          For Each PieceECrv As RhinoObject In TrimCrvEnum
            Dim TopCrvContainer As Curve = TryCast(DimensionCaster.GetGeometry(PieceECrv), Curve)
            AttributeNameSetter.SetName(ObjectAccessor.GetAttributes(PieceECrv), Name & "FlatUpper")
            ObjectRemover.Commit(PieceECrv)
          Next
        End If
      End If

      ' The remeshed piece is added under a generic name. The scripts that follow work on document
      ' objects, not on BrepAsMesh2 in memory.
      AttributeNameSetter.SetName(JustGenericName, StringTable.GetString(8715))
      Dim GenericNamelessMeshGuid As Guid = MeshAdder.AddMesh(DocumentAccess2.GetObjects(doc), BrepAsMesh2, JustGenericName)
      ' MarkCount is the number of objects selected after the first script. The closing script
      ' chosen below depends on whether that number is above zero and on the two flags.
      CommandPrompt2.RunScript(StringTable.GetString(8813) & Name & StringTable.GetString(8640), False)
      Dim FatNamedEnum As IEnumerable(Of RhinoObject) = SelectionReader.GetSelected(DocumentAccess2.GetObjects(doc), False, False)
      Dim MarkCount As Integer = 0
      For Each ECrv As RhinoObject In FatNamedEnum
        MarkCount = MarkCount + 1
      Next
      If MarkCount > 0 And (QuestionFlagCheck.IsSet(WhatLast) Or HoleTreeCheck.IsSet(WhatLast)) Then
        Dim MessageParts(4) As String
        MessageParts(0) = StringTable.GetString(8291)
        MessageParts(1) = LayerNameSource.GetName(WhatLast)
        MessageParts(2) = StringTable.GetString(16269)
        MessageParts(3) = Name
        MessageParts(4) = StringTable.GetString(16322)
        CommandPrompt2.RunScript(String.Concat(MessageParts), False)
      Else
        CommandPrompt2.RunScript(StringTable.GetString(8291) & LayerNameSource.GetName(WhatLast) & StringTable.GetString(16168), False)
      End If
      ' The newest object in the document is taken as the flat mesh. Nothing may be added between
      ' the script above and this lookup, or a different object would be read.
      Dim FlatMeshGuid As Guid = ObjectIdGetter.GetId(DocumentObjectLookup.GetMostRecent(DocumentAccess2.GetObjects(doc)))
      Dim FlatMesh As Mesh = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), FlatMeshGuid)), Mesh)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), FlatMeshGuid, True)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), GenericNamelessMeshGuid, True)

      Dim ListMeshLineGuid As New List(Of Guid)
      ' The same script is run a second time, and each selected object's bounding box is checked
      ' against Z = 0.
      CommandPrompt2.RunScript(StringTable.GetString(8813) & Name & StringTable.GetString(8640), False)
      Dim TrimCrvEnum2 As IEnumerable(Of RhinoObject) = SelectionReader.GetSelected(DocumentAccess2.GetObjects(doc), False, False)
      Dim PiecePt As Point3d
      For Each PieceCrv2 As RhinoObject In TrimCrvEnum2
        CutPiecesBBox = BoundingBoxFactory.Create(DimensionCaster.GetGeometry(PieceCrv2), True)
        PiecePt = BoundingBoxCurveReader.GetMax(CutPiecesBBox)
        ' A curve is kept when its box's max Z is at or below 0, or its min Z is below 0. For
        ' example, Z spans of 0 to 0 and of -1 to 3 are kept, while 0.1 to 2 is passed to
        ' ObjectAddOperator.Select instead.
        Dim NotAboveGround As Boolean = Not (CoordinateZ.GetZ(PiecePt) > 0)
        CutPiecesBBox = BoundingBoxFactory.Create(DimensionCaster.GetGeometry(PieceCrv2), True)
        PiecePt = BoundingBoxMin.GetMin(CutPiecesBBox)
        If NotAboveGround Or CoordinateZ.GetZ(PiecePt) < 0 Then
          ListMeshLineGuid.Add(ObjectIdGetter.GetId(PieceCrv2))
        Else
          ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), ObjectIdGetter.GetId(PieceCrv2), True)
        End If
      Next

      ' Nothing is rotated when the document's layout angle is zero. Otherwise the flat mesh is
      ' rotated in memory, and the generic mesh and each kept curve are rotated in the document,
      ' with their ids replaced by the returned ids.
      If Not (LayoutRotationSource.GetAngle(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugin())) = 0) Then
        CutPiecesBBox = BoundingBoxFactory.Create(FlatMesh, True)
        Dim RotationCenter As Point3d = BoundingBoxCenter.GetCenter(CutPiecesBBox)
        Dim RotationXform As Transform = LayoutRotationFactory.Create(RotationCenter, LayoutRotationSource.GetAngle(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugin())))
        BrepEditor.Apply(FlatMesh, RotationXform)
        GenericNamelessMeshGuid = ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), GenericNamelessMeshGuid, RotationXform, True)
        For GuidIndex As Integer = 0 To ListMeshLineGuid.Count - 1
          ListMeshLineGuid(GuidIndex) = ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), ListMeshLineGuid(GuidIndex), RotationXform, True)
        Next
      End If
      ' FlatOutlines is taken after the layout rotation but before XformToFinalPosition. The
      ' returned polyline is therefore still at the unplaced spot, and RunCommand applies its own
      ' transforms to it.
      Dim FlatOutlines As Polyline() = MeshOutlineFactory.GetOutlines(FlatMesh, PlaneFactory2.GetWorldXY())
      BrepEditor.Apply(FlatMesh, XformToFinalPosition)
      Dim PlacedOutlines As Polyline() = MeshOutlineFactory.GetOutlines(FlatMesh, PlaneFactory2.GetWorldXY())
      Dim PlacedOutlineCurve As NurbsCurve = PolylineCurveConverter.ToCurve(PlacedOutlines(0))
      Dim PieceSolid As Brep = Nothing
      ' Only the first outline after placement is used. For solid output it is extruded by
      ' IntTable.GetDouble(8) times NullVectorSource's vector and capped.
      If SolidFlagCheck.IsSolid(WhatLast) Then
        PieceSolid = BrepSelector2.CreateBrep(SurfaceExtruder.Extrude(PlacedOutlineCurve, VectorScaler.Scale(NullVectorSource.GetVector(), IntTable.GetDouble(8))))
        PieceSolid = BrepCapper.Cap(PieceSolid, IntTable.GetDouble(16))
      End If
      If MeshFlagCheck.KeepMesh(WhatLast) Then
        AttributeNameSetter.SetName(JustGenericName, Name & StringTable.GetString(16215))
        MeshAdder.AddMesh(DocumentAccess2.GetObjects(doc), FlatMesh, JustGenericName)
      End If
      ' Each kept curve is moved to its final place, read back and rebuilt. A copy is added with
      ' the original's linetype, and only when the copy's box lies strictly between
      ' IntTable.GetDouble(26) and IntTable.GetDouble(14) in Z.
      For Each LineGuid As Guid In ListMeshLineGuid
        ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), LineGuid, XformToFinalPosition, True)
        Dim LineObject As RhinoObject = ObjectLookup.Find(DocumentAccess2.GetObjects(doc), LineGuid)
        Dim FlatCrv As Curve = TryCast(DimensionCaster.GetGeometry(LineObject), Curve)
        ' The rebuild point count grows with curve length: length divided by
        ' IntTable.GetDouble(58), rounded, at degree 3. Very short curves are held at four
        ' points, the least a degree-3 rebuild takes.
        FlatCrv = CurveOffsetter.Rebuild(FlatCrv, Math.Max(4, CInt(SingletonHolder464.Round(CurveLengthCalculator.GetLength(FlatCrv) / IntTable.GetDouble(58), 0))), 3, False)
        Dim LineTypeIndex As Integer = LinetypeIndexGetter.GetIndex(ObjectAccessor.GetAttributes(LineObject))
        ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), LineGuid, True)
        Dim LineType As Linetype = LinetypeItem.GetLinetype(LinetypeTableAccess.GetLinetypes(doc), LineTypeIndex)
        LinetypeSourceSetter.SetSource(JustGenericName, ObjectLinetypeSource.LinetypeFromObject)
        LinetypeIndexSetter.SetIndex(JustGenericName, LineTypeIndex)
        AttributeNameSetter.SetName(JustGenericName, Name & StringTable.GetString(16124))
        CutPiecesBBox = BoundingBoxFactory.Create(FlatCrv, True)
        PiecePt = BoundingBoxCurveReader.GetMax(CutPiecesBBox)
        Dim BelowTop As Boolean = CoordinateZ.GetZ(PiecePt) < IntTable.GetDouble(14)
        CutPiecesBBox = BoundingBoxFactory.Create(FlatCrv, True)
        PiecePt = BoundingBoxMin.GetMin(CutPiecesBBox)
        If BelowTop And CoordinateZ.GetZ(PiecePt) > IntTable.GetDouble(26) Then
          ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), FlatCrv, JustGenericName)
          ' PieceSolid is passed ByRef, so each cut replaces it with the cut result. Later curves
          ' cut into the solid left by the earlier ones.
          If SolidFlagCheck.IsSolid(WhatLast) Then CutDashesAndDots(doc, FlatCrv, LineType, PieceSolid)
        End If
      Next
      ' The moved originals are purged once all copies exist. Their linetypes were read before
      ' this point.
      For Each LineGuid As Guid In ListMeshLineGuid
        ObjectPurger.Purge(doc, LineGuid)
      Next
      ' A non-solid run adds only the placed outline. A solid run adds the outline and the capped
      ' solid, provided the solid was built.
      If Not SolidFlagCheck.IsSolid(WhatLast) Then
        JustGenericName = New ObjectAttributes()
        AttributeNameSetter.SetName(JustGenericName, Name & StringTable.GetString(15905))
        ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), PlacedOutlineCurve, JustGenericName)
      Else
        If PieceSolid IsNot Nothing Then
          JustGenericName = New ObjectAttributes()
          AttributeNameSetter.SetName(JustGenericName, Name & StringTable.GetString(15905))
          ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), PlacedOutlineCurve, JustGenericName)
          If SolidFlagCheck.IsSolid(WhatLast) Then
            AttributeNameSetter.SetName(JustGenericName, Name & StringTable.GetString(15898))
            MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), PieceSolid, JustGenericName)
          End If
        End If
      End If
      Return FlatOutlines(0)
    End Function

    ''' <summary>
    ''' Builds capped pipes along FlattenedLayoutCurve, split into dashes according to the
    ''' linetype's name, and subtracts them from the body passed ByRef. The caller's variable is
    ''' replaced by the result of PipeCutter.Subtract.
    ''' </summary>
    Public Sub CutDashesAndDots(doc As RhinoDoc, FlattenedLayoutCurve As Curve, lt As Linetype, ByRef UpperSectionFlattenedOutLineBody As Brep)
      Dim ListDiv13 As List(Of Brep) = New List(Of Brep)
      Dim QuestionoPts As Point3d() = Nothing
      Dim StepSize As Integer
      Dim SegCount As Integer
      Dim SegSpan As Integer
      Dim StartParam As Double = 0
      Dim EndParam As Double = 0
      ' The two recognised linetype names use steps of 2, with 2 and 6 divisions and spans of 1.
      ' Any other name uses a step of 10, 2 divisions and a span of IntTable.GetInt(23).
      Dim IsDotted As Boolean = LinetypeNameReader.GetName(lt) = StringTable.GetString(14468)
      If IsDotted Then
        StepSize = 2
        SegCount = 2
        SegSpan = 1
      ElseIf LinetypeNameReader.GetName(lt) = StringTable.GetString(14587) Then
        StepSize = 2
        SegCount = 6
        SegSpan = 1
      Else
        StepSize = 10
        SegCount = 2
        SegSpan = IntTable.GetInt(23)
      End If

      CurvePointSampler.DivideByCount(FlattenedLayoutCurve, SegCount, False, QuestionoPts)
      ' A curve no longer than twice SegCount, or one that yields no division points, is cut as a
      ' single pipe along its whole length.
      If QuestionoPts IsNot Nothing And CurveLengthCalculator.GetLength(FlattenedLayoutCurve) > SegCount * 2 Then
        Dim LastStart As Integer = QuestionoPts.Count() - 2
        ' The starts run 0, StepSize, 2·StepSize, and so on, up to the second-to-last point, and
        ' each dash ends SegSpan points later. For example, with 7 points and a step of 2, the
        ' starts are 0, 2 and 4, giving dashes from 0 to 1, 2 to 3 and 4 to 5.
        For StartIdx As Integer = 0 To LastStart Step StepSize
          CurveParameterFinder.ClosestPoint(FlattenedLayoutCurve, QuestionoPts(StartIdx), StartParam)
          ' An end index past the last point is clamped to the last point. For example, a start of
          ' 4 with a span of 5 and 7 points ends at point 6.
          If StartIdx + SegSpan > QuestionoPts.Count() - 1 Then
            CurveParameterFinder.ClosestPoint(FlattenedLayoutCurve, QuestionoPts(QuestionoPts.Count() - 1), EndParam)
          Else
            CurveParameterFinder.ClosestPoint(FlattenedLayoutCurve, QuestionoPts(StartIdx + SegSpan), EndParam)
          End If
          Dim FatnewLine As Curve = CurveTrimmer.Trim(FlattenedLayoutCurve, StartParam, EndParam)
          ' A trim that returns Nothing, as when both parameters meet, is skipped with no pipe.
          If FatnewLine Is Nothing Then Continue For
          Dim FatnewPipe As Brep = PipeFactory.CreatePipe(FatnewLine, IntTable.GetDouble(28), False, CType(-1, PipeCapMode), False, IntTable.GetDouble(16), IntTable.GetDouble(16))(0)
          FatnewPipe = BrepCapper.Cap(FatnewPipe, IntTable.GetDouble(16))
          ListDiv13.Add(FatnewPipe)
        Next
      Else
        Dim WholePipe As Brep = PipeFactory.CreatePipe(FlattenedLayoutCurve, IntTable.GetDouble(28), False, CType(-1, PipeCapMode), False, IntTable.GetDouble(16), IntTable.GetDouble(16))(0)
        WholePipe = BrepCapper.Cap(WholePipe, IntTable.GetDouble(16))
        ListDiv13.Add(WholePipe)
      End If
      UpperSectionFlattenedOutLineBody = PipeCutter.Subtract(doc, UpperSectionFlattenedOutLineBody, ListDiv13, True, False)
    End Sub

    ''' <summary>
    ''' Finds the medial or lateral named curve and splits it and MeanFormCurve at their sharp
    ''' corners. It pairs and orients the pieces, builds a network surface from each set, and adds
    ''' them with copies of the selected layout curves. For solid runs it also cuts the kept curves
    ''' into an extrusion of the mean form.
    ''' </summary>
    Public Sub TransferLayoutToMeanFormAndCreateSolid(doc As RhinoDoc, LateralRatherThanMedial As Boolean, thresholdDeg As Double, MeanFormCurve As Curve)
      Dim WhatLast As Last = SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())
      Dim PartialLineTypeName As String
      Dim PartialLocationName As String
      ' LateralRatherThanMedial picks both the curve's name and the location name passed to the
      ' scripts below.
      If Not LateralRatherThanMedial Then
        PartialLineTypeName = StringTable.GetString(14006)
        PartialLocationName = StringTable.GetString(13979)
      Else
        PartialLineTypeName = StringTable.GetString(14067)
        PartialLocationName = StringTable.GetString(14038)
      End If
      Dim LateralFrontCorner As Guid = ObjectFinder.FindByName(doc, PartialLineTypeName)
      Dim LateralFrontCornerCrv As Curve = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), LateralFrontCorner)), Curve)
      ' Both curves are turned into polylines with the same settings, so their corners are found
      ' at the same resolution.
      Dim pl As Polyline = PolylineCurveReader.ToPolyline(CurvePolylineConverter.ToPolylineCurve(LateralFrontCornerCrv, IntTable.GetDouble(16), IntTable.GetDouble(16), IntTable.GetDouble(21), IntTable.GetDouble(24)))
      Dim LatCorners As List(Of Point3d) = GetSharpCorners(pl, thresholdDeg)
      Dim mpl As Polyline = PolylineCurveReader.ToPolyline(CurvePolylineConverter.ToPolylineCurve(MeanFormCurve, IntTable.GetDouble(16), IntTable.GetDouble(16), IntTable.GetDouble(21), IntTable.GetDouble(24)))
      Dim MpCorners As List(Of Point3d) = GetSharpCorners(mpl, thresholdDeg)
      Dim lpls As List(Of Polyline) = SplitPolylineByCorners(doc, pl, LatCorners)
      Dim mpls As List(Of Polyline) = SplitPolylineByCorners(doc, mpl, MpCorners)
      ' Only as many pieces as the shorter list holds are paired. With no pieces, the method
      ' writes a message and returns before adding anything.
      Dim enmusbob As Integer = CountSelector.Min(lpls.Count, mpls.Count)
      If enmusbob = 0 Then
        ConsoleOutput.Write(StringTable.GetString(13881))
        Return
      End If
      ' Each mean-form piece is paired with the lateral piece whose box centre is nearest its own.
      Dim MpListOriginalShrinkingHack(enmusbob) As Polyline
      Dim AnotherFrickenVariable As Integer = 0
      For i As Integer = 0 To enmusbob - 1
        Dim PieceBox As BoundingBox = BoundingBoxFactory.Create(PolylineCurveConverter.ToCurve(mpls(i)), True)
        Dim Pnt As Point3d = BoundingBoxCenter.GetCenter(PieceBox)
        Dim smallestD As Double = IntTable.GetDouble(17)
        For i2 As Integer = 0 To enmusbob - 1
          PieceBox = BoundingBoxFactory.Create(PolylineCurveConverter.ToCurve(lpls(i2)), True)
          Dim Pntc2 As Point3d = BoundingBoxCenter.GetCenter(PieceBox)
          Dim Sdist As Double = PointDistance.Between(Pnt, Pntc2)
          If Sdist < smallestD Then
            smallestD = Sdist
            AnotherFrickenVariable = i2
          End If
        Next i2
        MpListOriginalShrinkingHack(i) = lpls(AnotherFrickenVariable)
      Next i
      ' A lateral piece is reversed when the mean piece's end lies closer to its start than the
      ' mean piece's start does. After this, paired pieces run the same way, which the network
      ' surfaces need.
      For j As Integer = 0 To enmusbob - 1
        Dim MeanPiece As Polyline = mpls(j)
        Dim LatPiece As Polyline = MpListOriginalShrinkingHack(j)
        Dim MeanPt As Point3d = AnchorPointReader.GetEnd(PolylineCurveConverter.ToCurve(MeanPiece))
        Dim EndToStart As Double = ControlPointFinder.DistanceTo(MeanPt, PointReader.GetStart(PolylineCurveConverter.ToCurve(LatPiece)))
        MeanPt = PointReader.GetStart(PolylineCurveConverter.ToCurve(MeanPiece))
        If EndToStart < ControlPointFinder.DistanceTo(MeanPt, PointReader.GetStart(PolylineCurveConverter.ToCurve(LatPiece))) Then
          PolylineReverser.Reverse(LatPiece)
          MpListOriginalShrinkingHack(j) = LatPiece
        Else
          MpListOriginalShrinkingHack(j) = LatPiece
        End If
      Next j
      Dim AnkMidCrdsList As List(Of NurbsCurve) = New List(Of NurbsCurve)
      ' Both lists are rebuilt with IntTable.GetInt(16) points at degree 3, so the curves in each
      ' network have matching structure.
      For k As Integer = 0 To enmusbob - 1
        Dim LatCrv As NurbsCurve = PolylineCurveConverter.ToCurve(MpListOriginalShrinkingHack(k))
        LatCrv = CurveOffsetter.Rebuild(LatCrv, IntTable.GetInt(16), 3, False)
        AnkMidCrdsList.Add(LatCrv)
      Next k
      Dim AltAnkMidCrdsList As List(Of NurbsCurve) = New List(Of NurbsCurve)
      For k2 As Integer = 0 To enmusbob - 1
        Dim MeanCrv As NurbsCurve = PolylineCurveConverter.ToCurve(mpls(k2))
        MeanCrv = CurveOffsetter.Rebuild(MeanCrv, IntTable.GetInt(16), 3, False)
        AltAnkMidCrdsList.Add(MeanCrv)
      Next k2
      Dim SurfaceError As Integer = 0
      ' Each surface's directions are swapped before it is turned into a brep.
      Dim AnkMidCrds As NurbsSurface = BrepMatchFinder.CreateNetworkSurface(AnkMidCrdsList, 1, IntTable.GetDouble(16), IntTable.GetDouble(14), ToleranceProvider.GetTolerance(doc), SurfaceError)
      SurfaceError = 0
      Dim AltAnkMidCrds As NurbsSurface = BrepMatchFinder.CreateNetworkSurface(AltAnkMidCrdsList, 1, IntTable.GetDouble(16), IntTable.GetDouble(14), ToleranceProvider.GetTolerance(doc), SurfaceError)
      SurfaceDirectionSwapper.Swap(AnkMidCrds)
      SurfaceDirectionSwapper.Swap(AltAnkMidCrds)
      Dim WOW As Brep = BrepSelector2.CreateBrep(AnkMidCrds)
      Dim WOWLOW As Brep = BrepSelector2.CreateBrep(AltAnkMidCrds)
      ' For each object selected after this script, a curve copy is added that carries the same
      ' linetype as the object and is named StringTable.GetString(12694).
      CommandPrompt2.RunScript(StringTable.GetString(12684) & PartialLocationName & StringTable.GetString(12688), False)
      Dim FatNamelessEnum As IEnumerable(Of RhinoObject) = SelectionReader.GetSelected(DocumentAccess2.GetObjects(doc), False, False)
      Dim NamelessAttributes As ObjectAttributes = New ObjectAttributes
      For Each ECrvLameX As RhinoObject In FatNamelessEnum
        Dim LameLineTypeIndex As Integer = LinetypeIndexGetter.GetIndex(ObjectAccessor.GetAttributes(ECrvLameX))
        Dim LameLineType As Linetype = LinetypeItem.GetLinetype(LinetypeTableAccess.GetLinetypes(doc), LameLineTypeIndex)
        LinetypeSourceSetter.SetSource(NamelessAttributes, ObjectLinetypeSource.LinetypeFromObject)
        LinetypeIndexSetter.SetIndex(NamelessAttributes, LameLineTypeIndex)
        AttributeNameSetter.SetName(NamelessAttributes, StringTable.GetString(12694))
        LinetypeSourceSetter.SetSource(NamelessAttributes, ObjectLinetypeSource.LinetypeFromObject)
        Dim FatCrv As Curve = TryCast(DimensionCaster.GetGeometry(ECrvLameX), Curve)
        ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), FatCrv, NamelessAttributes)
      Next
      AttributeNameSetter.SetName(NamelessAttributes, StringTable.GetString(12794))
      Dim NamelessBrepLateralGuid As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), WOW, NamelessAttributes)
      AttributeNameSetter.SetName(NamelessAttributes, StringTable.GetString(12791))
      Dim NamelessBrepMedialGuid As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), WOWLOW, NamelessAttributes)
      ' The two surface breps stay in the document while ScriptRunner.Run executes. Afterwards
      ' their ids go to ObjectAddOperator.Select.
      ScriptRunner.Run(StringTable.GetString(12736))
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), NamelessBrepLateralGuid, True)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), NamelessBrepMedialGuid, True)
      If SolidFlagCheck.IsSolid(WhatLast) Then
        Dim MeanSolid As Brep = BrepSelector2.CreateBrep(SurfaceExtruder.Extrude(MeanFormCurve, VectorScaler.Scale(NullVectorSource.GetVector(), IntTable.GetDouble(8))))
        MeanSolid = BrepCapper.Cap(MeanSolid, IntTable.GetDouble(16))
        ' The kept curves are those whose boxes touch or dip below Z = 0, the same test
        ' FlattenUpperPiece uses. The others go to ObjectAddOperator.Select.
        Dim KeptCurveGuids As List(Of Guid) = New List(Of Guid)
        CommandPrompt2.RunScript(StringTable.GetString(52317), False)
        Dim AltMeanEnum As IEnumerable(Of RhinoObject) = SelectionReader.GetSelected(DocumentAccess2.GetObjects(doc), False, False)
        Dim CheckBox As BoundingBox
        Dim CheckPt As Point3d
        For Each AltEcrv As RhinoObject In AltMeanEnum
          CheckBox = BoundingBoxFactory.Create(DimensionCaster.GetGeometry(AltEcrv), True)
          CheckPt = BoundingBoxCurveReader.GetMax(CheckBox)
          Dim NotAboveGround As Boolean = Not (CoordinateZ.GetZ(CheckPt) > 0)
          CheckBox = BoundingBoxFactory.Create(DimensionCaster.GetGeometry(AltEcrv), True)
          CheckPt = BoundingBoxMin.GetMin(CheckBox)
          If NotAboveGround Or CoordinateZ.GetZ(CheckPt) < 0 Then
            KeptCurveGuids.Add(ObjectIdGetter.GetId(AltEcrv))
          Else
            ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), ObjectIdGetter.GetId(AltEcrv), True)
          End If
        Next
        For Each KeptGuid As Guid In KeptCurveGuids
          Dim KeptObject As RhinoObject = ObjectLookup.Find(DocumentAccess2.GetObjects(doc), KeptGuid)
          Dim KeptCrv As Curve = TryCast(DimensionCaster.GetGeometry(KeptObject), Curve)
          ' Here the point count is length over IntTable.GetDouble(58), rounded, with no minimum
          ' of four, unlike the matching rebuild in FlattenUpperPiece.
          KeptCrv = CurveOffsetter.Rebuild(KeptCrv, CInt(SingletonHolder464.Round(CurveLengthCalculator.GetLength(KeptCrv) / IntTable.GetDouble(58), 0)), 3, False)
          Dim KeptLineTypeIndex As Integer = LinetypeIndexGetter.GetIndex(ObjectAccessor.GetAttributes(KeptObject))
          ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), KeptGuid, True)
          Dim KeptLineType As Linetype = LinetypeItem.GetLinetype(LinetypeTableAccess.GetLinetypes(doc), KeptLineTypeIndex)
          LinetypeSourceSetter.SetSource(NamelessAttributes, ObjectLinetypeSource.LinetypeFromObject)
          LinetypeIndexSetter.SetIndex(NamelessAttributes, KeptLineTypeIndex)
          AttributeNameSetter.SetName(NamelessAttributes, PartialLocationName)
          ' MeanSolid is passed ByRef, so each kept curve cuts into the solid left by the earlier
          ' ones. The fully cut solid is added at the end.
          CutDashesAndDots(doc, KeptCrv, KeptLineType, MeanSolid)
        Next
        AttributeNameSetter.SetName(NamelessAttributes, StringTable.GetString(52111))
        MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), MeanSolid, NamelessAttributes)
      End If
    End Sub

    ''' <summary>
    ''' Splits a SubD-derived brep along the curves from CreaseCurveSource and returns the piece
    ''' with the greatest Z extent. It returns Nothing when no piece has positive height.
    ''' </summary>
    Public Function SplitSubDAtCreasesToGetWalls(doc As RhinoDoc) As Object
      Dim WhatLast As Last = SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin())
      Dim BrepCrvCollection As Curve() = Nothing
      Dim partialBrepCollection As Brep() = Nothing
      Dim OutlineBrep As Brep = Nothing
      Dim BBox As BoundingBox = Nothing
      Dim BBoxPt As Point3d = Nothing
      ' The SubD source depends first on the document setting. If that setting is off, it depends
      ' on whether the last is truncated and then whether it is Mtp, giving five sources in all.
      If SplitSettingCheck.UseModel(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugin())) Then
        BrepCrvCollection = CreaseCurveSource.GetCurves(doc, ModelSubDSource.GetSubD(SingletonHolder535.GetModel(SingletonHolder455.GetPlugin())))
        partialBrepCollection = BrepCurveSplitter.Split(SubDToBrep.Convert(ModelSubDSource.GetSubD(SingletonHolder535.GetModel(SingletonHolder455.GetPlugin()))), BrepCrvCollection, IntTable.GetDouble(16))
      ElseIf Not FlagSettingsReader.IsTruncated(WhatLast) Then
        If Not CurveClassifier.IsMtp(WhatLast) Then
          BrepCrvCollection = CreaseCurveSource.GetCurves(doc, SubDSource.GetSubD(WhatLast))
          partialBrepCollection = BrepCurveSplitter.Split(SubDToBrep.Convert(SubDSource.GetSubD(WhatLast)), BrepCrvCollection, IntTable.GetDouble(16))
        Else
          BrepCrvCollection = CreaseCurveSource.GetCurves(doc, MtpSubDSource.GetSubD(WhatLast))
          partialBrepCollection = BrepCurveSplitter.Split(SubDToBrep.Convert(MtpSubDSource.GetSubD(WhatLast)), BrepCrvCollection, IntTable.GetDouble(16))
        End If
      Else
        If Not CurveClassifier.IsMtp(WhatLast) Then
          BrepCrvCollection = CreaseCurveSource.GetCurves(doc, TruncatedSubDSource.GetSubD(WhatLast))
          partialBrepCollection = BrepCurveSplitter.Split(SubDToBrep.Convert(TruncatedSubDSource.GetSubD(WhatLast)), BrepCrvCollection, IntTable.GetDouble(16))
        Else
          BrepCrvCollection = CreaseCurveSource.GetCurves(doc, TruncatedMtpSubDSource.GetSubD(WhatLast))
          partialBrepCollection = BrepCurveSplitter.Split(SubDToBrep.Convert(TruncatedMtpSubDSource.GetSubD(WhatLast)), BrepCrvCollection, IntTable.GetDouble(16))
        End If
      End If
      'keep the tallest piece
      Dim QuestionableMageVect As Double = 0
      For Each QuestionableBrep As Brep In partialBrepCollection
        BBox = BoundingBoxFactory.Create(QuestionableBrep, True)
        BBoxPt = BoundingBoxCurveReader.GetMax(BBox)
        Dim TopZ As Double = CoordinateZ.GetZ(BBoxPt)
        BBox = BoundingBoxFactory.Create(QuestionableBrep, True)
        BBoxPt = BoundingBoxMin.GetMin(BBox)
        ' The running best starts at 0. A piece must be strictly taller to replace the current
        ' one, so a tie keeps the earlier piece. For example, extents of 4, 7 and 7 keep the
        ' second piece.
        If TopZ - CoordinateZ.GetZ(BBoxPt) > QuestionableMageVect Then
          BBox = BoundingBoxFactory.Create(QuestionableBrep, True)
          BBoxPt = BoundingBoxCurveReader.GetMax(BBox)
          Dim TallestTopZ As Double = CoordinateZ.GetZ(BBoxPt)
          BBox = BoundingBoxFactory.Create(QuestionableBrep, True)
          BBoxPt = BoundingBoxMin.GetMin(BBox)
          QuestionableMageVect = TallestTopZ - CoordinateZ.GetZ(BBoxPt)
          OutlineBrep = QuestionableBrep
        End If
      Next
      Return OutlineBrep
    End Function

    ''' <summary>
    ''' Returns True as soon as any curve is found on the layer at the full path "layoutlayer". A
    ''' Nothing document returns False with no message.
    ''' </summary>
    Public Function CheckCurvesOnLayoutLayer(doc As RhinoDoc) As Boolean
      If doc Is Nothing Then
        Return False
      End If
      Dim layout_layer As Integer = LayerFinder.FindByFullPath(DocumentAccess3.GetLayers(doc), "layoutlayer", True)
      If layout_layer < 0 Then
        MessageWriter.Show(StringTable.GetString(49320), StringTable.GetString(49372))
        Return False
      End If
      ' Normal, locked and hidden objects are all enumerated, so a hidden or locked layout curve
      ' still counts.
      Dim settings As ObjectEnumeratorSettings = New ObjectEnumeratorSettings()
      NormalObjectsSetter.SetValue(settings, True)
      LockedObjectsSetter.SetValue(settings, True)
      HiddenObjectsSetter.SetValue(settings, True)
      Dim objEnum As IEnumerable(Of RhinoObject) = ObjectEnumeratorBuilder.GetObjects(DocumentAccess2.GetObjects(doc), settings)
      For Each objRef As RhinoObject In objEnum
        If LayerIndexGetter.GetIndex(ObjectAccessor.GetAttributes(objRef)) = layout_layer Then
          If TypeOf DimensionCaster.GetGeometry(objRef) Is Curve Then
            Return True
          End If
        End If
      Next
      ' When no curve is found, a message is shown and the current last's layout-ready flag is set
      ' to False before returning False.
      MsgBox("no curves on the layout layer", MsgBoxStyle.OkOnly, StringTable.GetString(49220))
      LastFlagSetter.SetLayoutReady(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetPlugin()), False)
      Return False
    End Function

    ''' <summary>
    ''' Adds crv with the linetype named StringTable.GetString(56835) on the layer named
    ''' StringTable.GetString(56593), creating that layer when it is missing. Returns the new
    ''' object's id, or Guid.Empty when the document or curve is Nothing or the linetype is not
    ''' found.
    ''' </summary>
    Public Function AddCurveToLayout(doc As RhinoDoc, crv As Curve) As Guid
      If doc Is Nothing OrElse crv Is Nothing Then
        Return Guid.Empty
      End If
      ' Default linetypes are loaded before the name lookup, so the search covers the built-in
      ' linetypes too.
      LinetypeLoader.LoadDefaults(LinetypeTableAccess.GetLinetypes(doc))
      Dim LayoutLinetype As Linetype = LinetypeFinder.FindName(LinetypeTableAccess.GetLinetypes(doc), StringTable.GetString(56835))
      If LayoutLinetype Is Nothing Then
        ConsoleOutput.Write(StringTable.GetString(56584))
        Return Guid.Empty
      End If
      Dim LinetypeIndex As Integer = LinetypeIndexReader.GetIndex(LayoutLinetype)
      Dim LayerIndex As Integer = LayerFinder.FindByFullPath(DocumentAccess3.GetLayers(doc), StringTable.GetString(56593), True)
      If LayerIndex < 0 Then
        Dim LayoutLayer As Layer = New Layer()
        LayerNameSetter.SetName(LayoutLayer, StringTable.GetString(56593))
        LayerIndex = LayerAdder.Add(DocumentAccess3.GetLayers(doc), LayoutLayer)
      End If
      Dim LayoutAttributes As ObjectAttributes = New ObjectAttributes()
      AttributeSetter.SetLayerIndex(LayoutAttributes, LayerIndex)
      ' The linetype source is set to the object itself, so the curve keeps this linetype whatever
      ' its layer's linetype is.
      LinetypeSourceSetter.SetSource(LayoutAttributes, ObjectLinetypeSource.LinetypeFromObject)
      LinetypeIndexSetter.SetIndex(LayoutAttributes, LinetypeIndex)
      Return ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), crv, LayoutAttributes)
    End Function

    ''' <summary>
    ''' Finds the sharp corners of both forms, moves the lateral form onto the medial corner
    ''' centroid, splits both at their corners and pairs the pieces by nearest box centre. It then
    ''' blends each pair point by point and joins the blended curves. It returns Nothing when either
    ''' form yields no pieces.
    ''' </summary>
    Public Function CreateMeanForm(doc As RhinoDoc, medialForm As Polyline, lateralForm As Polyline, thresholdDeg As Double) As Curve
      Dim MedialCorners As List(Of Point3d) = GetSharpCorners(medialForm, thresholdDeg)
      Dim LateralCorners As List(Of Point3d) = GetSharpCorners(lateralForm, thresholdDeg)
      ' Registration is a pure translation of the lateral form. It applies only when both forms
      ' have the same nonzero number of sharp corners; otherwise the lateral form comes back
      ' untouched.
      Dim RegisteredLateral As Polyline = RegisterPolylines(MedialCorners, LateralCorners, lateralForm)
      ' Corners are found again on the registered polyline, because its points differ from the
      ' lateral form's when the translation was applied.
      Dim RegisteredCorners As List(Of Point3d) = GetSharpCorners(RegisteredLateral, thresholdDeg)
      Dim LateralPieces As List(Of Polyline) = SplitPolylineByCorners(doc, RegisteredLateral, RegisteredCorners)
      Dim MedialPieces As List(Of Polyline) = SplitPolylineByCorners(doc, medialForm, MedialCorners)
      Dim PieceCount As Integer = CountSelector.Min(MedialPieces.Count, LateralPieces.Count)
      If PieceCount = 0 Then
        ConsoleOutput.Write(StringTable.GetString(56219))
        Return Nothing
      End If
      Dim MatchedPieces(PieceCount) As Polyline
      Dim PieceBox As BoundingBox
      Dim MedialCenter As Point3d
      Dim SmallestDist As Double
      Dim BestIndex As Integer = 0
      ' For each medial piece, the search finds the lateral piece with the nearest box centre.
      For i As Integer = 0 To PieceCount - 1
        PieceBox = BoundingBoxFactory.Create(PolylineCurveConverter.ToCurve(MedialPieces(i)), True)
        MedialCenter = BoundingBoxCenter.GetCenter(PieceBox)
        SmallestDist = IntTable.GetDouble(17)
        For i2 As Integer = 0 To PieceCount - 1
          PieceBox = BoundingBoxFactory.Create(PolylineCurveConverter.ToCurve(LateralPieces(i2)), True)
          Dim LateralCenter As Point3d = BoundingBoxCenter.GetCenter(PieceBox)
          Dim PieceDist As Double = PointDistance.Between(MedialCenter, LateralCenter)
          If PieceDist < SmallestDist Then
            SmallestDist = PieceDist
            BestIndex = i2
          End If
        Next i2
        MatchedPieces(i) = LateralPieces(BestIndex)
      Next i
      ' Orientation uses the same rule as in TransferLayoutToMeanFormAndCreateSolid: the lateral
      ' piece is reversed when the medial end lies closer to its start than the medial start does.
      For j As Integer = 0 To PieceCount - 1
        Dim MedialPiece As Polyline = MedialPieces(j)
        Dim LateralPiece As Polyline = MatchedPieces(j)
        Dim MedialPt As Point3d = AnchorPointReader.GetEnd(PolylineCurveConverter.ToCurve(MedialPiece))
        Dim EndToStart As Double = ControlPointFinder.DistanceTo(MedialPt, PointReader.GetStart(PolylineCurveConverter.ToCurve(LateralPiece)))
        MedialPt = PointReader.GetStart(PolylineCurveConverter.ToCurve(MedialPiece))
        If EndToStart < ControlPointFinder.DistanceTo(MedialPt, PointReader.GetStart(PolylineCurveConverter.ToCurve(LateralPiece))) Then
          PolylineReverser.Reverse(LateralPiece)
          MatchedPieces(j) = LateralPiece
        Else
          MatchedPieces(j) = LateralPiece
        End If
      Next j
      Dim SampleCount As Integer = IntTable.GetInt(16)
      Dim MeanCurves As List(Of Curve) = New List(Of Curve)
      For k As Integer = 0 To PieceCount - 1
        Dim MeanPoints As List(Of Point3d) = New List(Of Point3d)
        Dim MedialPiece As Polyline = MedialPieces(k)
        Dim LateralPiece As Polyline = MatchedPieces(k)
        ' VB's "/" gives a Double, so t runs in SampleCount steps from 0 to 1 inclusive, giving
        ' SampleCount + 1 points. For example, with 4 steps the values are 0, 0.25, 0.5, 0.75 and
        ' 1.
        For s As Integer = 0 To SampleCount
          Dim t As Double = s / SampleCount
          ' Each sample is the medial point plus IntTable.GetDouble(28) times the step to the
          ' lateral point at the same fraction of length. PointAt measures by arc length, so
          ' pieces with different vertex counts still pair up point for point.
          MeanPoints.Add(PointVectorOperations.Add(PointAt(MedialPiece, t), ScalarVectorMultiplier.Multiply(IntTable.GetDouble(28), PointDifferenceCalculator.Subtract(PointAt(LateralPiece, t), PointAt(MedialPiece, t)))))
        Next s
        MeanCurves.Add(PointListAccessor.Interpolate(MeanPoints, 3))
      Next k
      ' Each piece's points are interpolated at degree 3, the curves are joined, and only the
      ' first joined curve is returned as NURBS.
      Return CurveConverter4.ToNurbs(CurveArrayJoiner.Join(MeanCurves)(0))
    End Function

    ''' <summary>
    ''' Splits pl at the given corners by adding it and a named point at each corner to the document
    ''' and running script 59116. Each selected result that converts to a polyline is collected. The
    ''' polyline, the corner points and the pieces then go to ObjectAddOperator.Select ahead of
    ''' script 58942.
    ''' </summary>
    Public Function SplitPolylineByCorners(doc As RhinoDoc, pl As Polyline, corners As List(Of Point3d)) As List(Of Polyline)
      Dim SplitPieces As List(Of Polyline) = New List(Of Polyline)
      Dim PolylineAttributes As ObjectAttributes = New ObjectAttributes()
      AttributeNameSetter.SetName(PolylineAttributes, StringTable.GetString(54048))
      Dim PolylineGuid As Guid = PolylineAdder.AddPolyline(DocumentAccess2.GetObjects(doc), pl, PolylineAttributes)
      Dim CornerGuids As List(Of Guid) = New List(Of Guid)
      For Each Corner As Point3d In corners
        Dim CornerAttributes As ObjectAttributes = New ObjectAttributes()
        AttributeNameSetter.SetName(CornerAttributes, StringTable.GetString(59032))
        CornerGuids.Add(ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), Corner, CornerAttributes))
      Next
      ' The pieces are read from the selection right after this script, so the selection it leaves
      ' is what decides the result.
      CommandPrompt2.RunScript(StringTable.GetString(59116), False)
      Dim SplitObjects As IEnumerable(Of RhinoObject) = SelectionReader.GetSelected(DocumentAccess2.GetObjects(doc), False, False)
      Dim PieceCrv As Curve = Nothing
      For Each PieceObject As RhinoObject In SplitObjects
        PieceCrv = TryCast(DimensionCaster.GetGeometry(PieceObject), Curve)
        If PieceCrv IsNot Nothing Then
          Dim PiecePolyline As Polyline = Nothing
          ' Selected objects that are not curves, or curves that are not polylines, are left out,
          ' so the list can be shorter than the number of pieces.
          If PolylineExtractor.TryGetPolyline(PieceCrv, PiecePolyline) Then SplitPieces.Add(PiecePolyline)
        End If
      Next
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), PolylineGuid, True)
      For Each CornerGuid As Guid In CornerGuids
        ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), CornerGuid, True)
      Next
      For Each PieceObject As RhinoObject In SplitObjects
        ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), ObjectIdGetter.GetId(PieceObject), True)
      Next
      CommandPrompt2.RunScript(StringTable.GetString(58942), False)
      Return SplitPieces
    End Function

    ''' <summary>
    ''' Returns each vertex where the angle between the incoming and outgoing segments, scaled by
    ''' IntTable.GetDouble(120), exceeds thresholdDeg. Interior vertices are checked in order, and
    ''' for a closed polyline the start vertex is checked last.
    ''' </summary>
    Public Function GetSharpCorners(pl As Polyline, thresholdDeg As Double) As List(Of Point3d)
      Dim SharpCorners As List(Of Point3d) = New List(Of Point3d)
      Dim LastInner As Integer = pl.Count - 2
      For i As Integer = 1 To LastInner
        Dim InVector As Vector3d = PointDifferenceCalculator.Subtract(pl(i), pl(i - 1))
        Dim OutVector As Vector3d = PointDifferenceCalculator.Subtract(pl(i + 1), pl(i))
        ' A zero-length segment on either side of a vertex gives no direction, so that vertex is
        ' never reported.
        If VectorLength.GetLength(InVector) = 0 OrElse VectorLength.GetLength(OutVector) = 0 Then Continue For
        If VectorAngleReader.GetAngle(InVector, OutVector) * IntTable.GetDouble(120) > thresholdDeg Then SharpCorners.Add(pl(i))
      Next
      ' When closed, the start vertex's incoming segment comes from the last distinct vertex. For
      ' example, a square stored as 5 points with the first repeated uses point 3 as the previous
      ' point, not point 4.
      If PolylineClosedCheck.IsClosed(pl) AndAlso pl.Count > 2 Then
        Dim LastIndex As Integer = pl.Count - 1
        Dim FirstPt As Point3d = pl(0)
        If ControlPointFinder.DistanceTo(FirstPt, pl(LastIndex)) = 0 Then LastIndex = LastIndex - 1
        Dim StartIndex As Integer = 0
        Dim PrevIndex As Integer = LastIndex
        Dim NextIndex As Integer = 1
        Dim InVector As Vector3d = PointDifferenceCalculator.Subtract(pl(StartIndex), pl(PrevIndex))
        Dim OutVector As Vector3d = PointDifferenceCalculator.Subtract(pl(NextIndex), pl(StartIndex))
        If VectorLength.GetLength(InVector) <> 0 AndAlso VectorLength.GetLength(OutVector) <> 0 Then
          If VectorAngleReader.GetAngle(InVector, OutVector) * IntTable.GetDouble(120) > thresholdDeg Then SharpCorners.Add(pl(StartIndex))
        End If
      End If
      Return SharpCorners
    End Function

    ''' <summary>
    ''' Translates the lateral polyline so the centroid of its corners lands on the centroid of the
    ''' medial corners. Corners are not matched one to one, only the two averages.
    ''' </summary>
    Public Function RegisterPolylines(medialCorners As List(Of Point3d), lateralCorners As List(Of Point3d), lateral As Polyline) As Polyline
      If medialCorners.Count <> lateralCorners.Count OrElse medialCorners.Count = 0 Then
        ' The same Polyline instance is returned, not a copy, when corner counts differ or are zero.
        Return lateral
      End If
      ' For example, medial corners (0,0,0) and (2,0,0) average to (1,0,0), and lateral corners
      ' (5,1,0) and (7,1,0) average to (6,1,0). The offset (-5,-1,0) is then added to every
      ' lateral point.
      Dim MedialCenter As Point3d = New Point3d(medialCorners.Average(Function(pt) PointXReader2.GetX(pt)), medialCorners.Average(Function(pt) PointYReader2.GetY(pt)), medialCorners.Average(Function(pt) CoordinateZ.GetZ(pt)))
      Dim LateralCenter As Point3d = New Point3d(lateralCorners.Average(Function(pt) PointXReader2.GetX(pt)), lateralCorners.Average(Function(pt) PointYReader2.GetY(pt)), lateralCorners.Average(Function(pt) CoordinateZ.GetZ(pt)))
      Dim Offset As Vector3d = PointDifferenceCalculator.Subtract(MedialCenter, LateralCenter)
      Dim Registered As Polyline = New Polyline()
      For Each LateralPt As Point3d In lateral
        Registered.Add(PointVectorOperations.Add(LateralPt, Offset))
      Next
      Return Registered
    End Function

    ''' <summary>
    ''' Returns the point at fraction t of the polyline's total length, measured along its segments.
    ''' A t of 0 gives the first point and a t of 1 gives the point reached at full length. An empty
    ''' polyline returns EmptyPointSource's point.
    ''' </summary>
    Public Function PointAt(pl As Polyline, t As Double) As Point3d
      If pl.Count = 0 Then Return EmptyPointSource.GetPoint()
      Dim SegmentLengths(pl.Count - 2) As Double
      Dim TotalLength As Double = 0
      Dim LastSegment As Integer = pl.Count - 2
      For i As Integer = 0 To LastSegment
        SegmentLengths(i) = ControlPointFinder.DistanceTo(pl(i), pl(i + 1))
        TotalLength += SegmentLengths(i)
      Next
      ' For example, with (0,0,0), (3,0,0) and (3,4,0) the lengths are 3 and 4, a total of 7. A t
      ' of 0.5 targets 3.5, which falls in the second segment at fraction (3.5 - 3) / 4 = 0.125,
      ' giving (3,0.5,0).
      Dim TargetLength As Double = t * TotalLength
      Dim WalkedLength As Double = 0
      Dim LastIndex As Integer = pl.Count - 2
      For j As Integer = 0 To LastIndex
        If WalkedLength + SegmentLengths(j) >= TargetLength Then
          Dim Fraction As Double = (TargetLength - WalkedLength) / SegmentLengths(j)
          Return PointVectorOperations.Add(pl(j), ScalarVectorMultiplier.Multiply(Fraction, PointDifferenceCalculator.Subtract(pl(j + 1), pl(j))))
        End If
        WalkedLength += SegmentLengths(j)
      Next
      ' The last vertex is returned when rounding leaves the target past every segment's running
      ' total.
      Return pl(pl.Count - 1)
    End Function
  End Class
End Namespace
