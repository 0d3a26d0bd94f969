' A Rhino command that builds orthotic insert geometry from the plug-in's current last and insert
' data and adds the resulting breps to the document. RunCommand first passes licence, template,
' lock, scan and side checks, then prepares an outline curve from the last. After that the work
' splits on the insert's base and pad flags. One path builds pad, wall and inner solids, runs a
' script over named temporary objects, reads them back, aligns them to the last body and cuts a
' base. The other path splits the outline into a rim, aligns it, and adds a rim solid plus sphere
' markers.
Imports Rhino.Commands
Imports System.Collections.Generic
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino.Display
Imports System.Windows.Forms
Imports Rhino.Input.Custom


Namespace BrariRex


''' <summary>
''' Rhino lets a command drive other commands through a script only when it is marked ScriptRunner,
''' and RunCommand passes an assembled script string to CommandPrompt2.RunScript during its export
''' step.
''' </summary>
<CommandStyle(Style.ScriptRunner)>
Public Class MakeOrthotic
    Inherits Command


    ''' <summary>
    ''' Shared reference to the most recently constructed command object. The constructor sets it
    ''' and Instance returns it, so it stays Nothing until the first construction and each later
    ''' construction replaces it.
    ''' </summary>
    Private Shared g_refThis As MakeOrthotic

    ''' <summary>
    ''' Records this object in the shared field so other code can reach the registered command
    ''' through Instance.
    ''' </summary>
    Public Sub New()
        g_refThis = Me

    End Sub

    ''' <summary>
    ''' Returns the object stored by the constructor. It does not create one, so a caller that runs
    ''' before construction receives Nothing.
    ''' </summary>
    Public Shared ReadOnly Property Instance() As MakeOrthotic
        Get
            Return g_refThis
        End Get
    End Property




    ''' <summary>
    ''' Rhino identifies the command by this name, so the string table entry must stay stable and
    ''' unique among loaded commands.
    ''' </summary>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.GetString(20111)
        End Get
    End Property

    ''' <summary>
    ''' Runs one pass of the insert build. Each early exit shows a message box or licence dialog and
    ''' stops before any geometry is added. The successful path adds breps and marker spheres to
    ''' doc, refreshes the views and sets a Result cast from the integer table. Every Result in this
    ''' method comes from IntTable rather than from the enum names, so changing those table entries
    ''' changes what Rhino sees.
    ''' </summary>
    Protected Overrides Function RunCommand(ByVal doc As Rhino.RhinoDoc, ByVal mode As Rhino.Commands.RunMode) As Result
        ' Holds the value returned at the end. Each path sets it from the integer table before it
        ' reaches the final Return.
        Dim commandResult As Result
        ' The pad, inner and outer breps are declared at method scope because they are built
        ' inside the base-and-pad block and used again in the later export, rotate, translate and
        ' cut blocks.
        Dim innerBrep As Brep
        Dim innerId As Guid
        Dim padBrep As Brep
        Dim padId As Guid
        Dim outerBrep As Brep
        Dim outerId As Guid
        ' u and v are reused by two closest-point lookups that each feed a NormalAt call.
        ' startParam and endParam receive curve parameters from the rail lookups.
        Dim u, v, startParam, endParam As Double
        ' Filled by the CurveDivider call near the end, through its last argument, before the loop
        ' that places the marker spheres.
        Dim markerPoints As Point3d()

        ' The pattern If(flag, 1, 0) compared with an IntTable entry is used throughout this
        ' method to test a Boolean flag against a table value. Here the licence flag for the
        ' plug-in decides whether the licence dialog is shown instead of running.
        If If(SingletonHolder471.IsLicensed(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.GetInt(0) Then
            SingletonHolder472.ShowLicenseInfo(SingletonHolder455.GetPlugIn())
            commandResult = CType(IntTable.GetInt(1), Result)
        Else
            ' VB's And does not short-circuit, so both the licence-type text comparison and the
            ' template check on the last are always evaluated. The command returns early only when
            ' both comparisons match their table values.
            If SingletonHolder574.CompareText(SingletonHolder573.GetLicenseType(SingletonHolder455.GetPlugIn()), StringTable.GetString(19875), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) And
                If(ObjectTypeChecks.HasTemplate(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.GetInt(0) Then
                Return commandResult
            End If

            ' The busy flag and the panel's enabled state are set before any settings or geometry
            ' work, so the panel's state changes even if a later check ends the command.
            SingletonHolder473.SetBusy(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)

            ' A locked settings object stops the command with a message, and the Result is set
            ' from the same table entry used for the licence dialog path.
            If SingletonHolder477.IsLocked(SingletonHolder476.GetSettings(SingletonHolder455.GetPlugIn())) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(19947), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(19755))
                commandResult = CType(IntTable.GetInt(1), Result)
            Else
                ' The last, insert and settings objects are fetched once here and reused below.
                ' Other lookups still go back to the plug-in through SingletonHolder455 each time.
                Dim lastData As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())
                Dim insertData As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())
                Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetPlugIn())

                ' An insert without a scan cannot be built, so the command shows a message and
                ' falls through to the final Return with no geometry added.
                If If(InsertScanCheck.HasScan(insertData), 1, 0) = IntTable.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(17122), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(19755))
                Else
                    ' Both the side flag and the SubD flag of the last are compared with the table
                    ' value. Because And does not short-circuit, both checks run before the
                    ' message decision is made.
                    If If(InsertSideCheck.HasSide(insertData), 1, 0) = IntTable.GetInt(0) And If(SubDEnabledCheck.IsEnabled(lastData), 1, 0) = IntTable.GetInt(0) Then
                        SingletonHolder478.ShowMessage(StringTable.GetString(23094), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(19755))
                    Else
                        ' The updating flag is set on the settings before the layer-visibility
                        ' change and set back right after it. Keep this bracket around
                        ' SetLayerVisibility when reordering these calls.
                        SettingsUpdateFlag.SetUpdating(settings, IntTable.GetInt(2) <> 0)
                        ' Nine flags come from table entries, and the last one comes from the
                        ' settings' manual-mode state, so the manual mode takes part in the
                        ' visibility choice.
                        CurveBuilder.SetLayerVisibility(doc, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0,
                                                        IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0,
                                                        IntTable.GetInt(2) <> 0, SettingsModeReader.IsManualMode(settings))
                        SettingsUpdateFlag.SetUpdating(settings, IntTable.GetInt(0) <> 0)

                        ' Only inserts with an outline reach the geometry work. Otherwise the code
                        ' goes straight to the view refresh.
                        If InsertOutlineCheck.HasOutline(insertData) Then

                            ' The outline is taken from the last and moved by a vector whose Z
                            ' component is the negated last height. All later offsets and splits
                            ' start from this moved curve.
                            Dim outline As Curve = CurveConverter3.ToCurve(CurveCollector.GetOutline(lastData))
                            SurfaceSetter.Translate(outline, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), -LastHeightReader.GetHeight(lastData)))

                            ' The shell is converted once here. In the export path it is replaced
                            ' later by the copy read back from the document.
                            Dim shellBrep As Brep = BrepConverter.ToBrep(InsertShellReader.GetShell(insertData))
                            ' The parts are copied into a fresh list so that later code can swap
                            ' the list for reread geometry without touching the insert's own
                            ' collection. The Nothing check lets an insert with no parts produce
                            ' an empty list.
                            Dim parts As List(Of Brep) = BrepListFactory.Create()
                            Dim offsetCurve As Curve

                            If InsertPartsReader.GetParts(insertData) IsNot Nothing Then
                                For Each part As Brep In InsertPartsReader.GetParts(insertData)
                                    BrepListAdder.Add(parts, part)
                                Next
                            End If

                            Dim meshData As Mesh
                            ' Three conditions are combined with non-short-circuit And: the last
                            ' offset compared with a table value, the insert option, and a flag
                            ' from the last. All three are evaluated before the outline is pulled
                            ' onto a mesh.
                            If If(LastOffsetReader.GetOffset(lastData) = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) And InsertOptionCheck.IsEnabled(insertData) And
                                If(FlagSettingsReader.GetFlag(lastData), 1, 0) = IntTable.GetInt(0) Then

                                ' The mirrored flag picks the primary or the secondary surface of
                                ' the last as the mesh to pull onto. Both use the same table entry
                                ' for the conversion setting.
                                If If(CurveClassifier.IsMirrored(lastData), 1, 0) = IntTable.GetInt(0) Then
                                    meshData = MeshConverter.ToMesh(PrimarySurfaceReader.GetSurface(lastData), IntTable.GetInt(5))
                                Else
                                    meshData = MeshConverter.ToMesh(SecondarySurfaceReader.GetSurface(lastData), IntTable.GetInt(5))
                                End If
                                ' Pulling onto the mesh makes the outline follow the surface. The
                                ' result is then rebuilt, so later offsets work on a curve with a
                                ' controlled point count and degree taken from the table.
                                outline = CurveConverter4.ToNurbsCurve(CurvePuller.PullToMesh(meshData, outline, IntTable.GetDouble(16)))
                                outline = CurveOffsetter.Rebuild(outline, IntTable.GetInt(15), IntTable.GetInt(1), IntTable.GetInt(0) <> 0)
                            End If

                            ' By default the offset curve is simply the outline. It is replaced
                            ' only when the insert's thickness minus offset differs from the table
                            ' value.
                            offsetCurve = CurveConverter3.ToCurve(outline)

                            ' The offset distance is the insert thickness minus the insert offset.
                            ' For example, a thickness of 3 and an offset of 1 give 2.
                            If If(InsertThicknessReader.GetThickness(insertData) - InsertOffsetReader.GetOffset(insertData) = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then
                                ' The offset direction point is the centre of the outline's
                                ' bounding box, found by averaging its min and max corners. Min
                                ' (0,0,0) and max (200,80,0) give (100,40,0). Only the first curve
                                ' of the returned array is kept, so an empty result would throw on
                                ' that index.
                                offsetCurve = CurveOffsetHelper.Offset(outline,
                                                                       PointAverager.Average(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(outline, IntTable.GetInt(2) <> 0)),
                                                                                             BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(outline, IntTable.GetInt(2) <> 0))),
                                                                       NullVectorSource.GetVector(),
                                                                       InsertThicknessReader.GetThickness(insertData) - InsertOffsetReader.GetOffset(insertData),
                                                                       IntTable.GetDouble(16),
                                                                       CType(IntTable.GetInt(4), CurveOffsetCornerStyle))(IntTable.GetInt(0))
                            End If

                            ' The base-and-pad branch needs HasBase to be true and the pad flag to
                            ' match the table value. The ElseIf below tests both flags against the
                            ' table instead.
                            If InsertBaseCheck.HasBase(insertData) And If(InsertPadCheck.HasPad(insertData), 1, 0) = IntTable.GetInt(0) Then
                                ' Sole offset thickness taken from the table. It is used for the
                                ' sole offset and then for a second offset scaled by the same
                                ' table entry.
                                Dim thickness As Double = IntTable.GetDouble(1)

                                ' The pad, inner and outer solids are built only when the last
                                ' uses SubD and the insert option is on. The later blocks repeat
                                ' this test before they touch those breps.
                                If SubDEnabledCheck.IsEnabled(lastData) And InsertOptionCheck.IsEnabled(insertData) Then
                                    Dim innerOffset As SubD
                                    Dim outerOffset As SubD
                                    Dim innerDistance As Double
                                    Dim outerDistance As Double

                                    ' The widths are added as Objects and then converted to
                                    ' Double, so the sum is late-bound. A width of 2, a gap of 1
                                    ' and a thickness of 3 give an inner distance of 6.
                                    innerDistance = ObjectToDouble.Convert(ObjectCombiner.Combine(ObjectAdder.Add(InsertWidthReader.GetWidth(insertData), InsertGapReader.GetGap(insertData)),
                                                                                                  InsertThicknessReader.GetThickness(insertData)))
                                    ' When the distance equals the table value, no offset is made
                                    ' and a duplicate of the contour is used instead.
                                    If If(innerDistance = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then
                                        innerOffset = SubDOffsetter.Offset(LastContourReader.GetContour(lastData), innerDistance, IntTable.GetInt(2) <> 0)
                                        ' VB's And binds tighter than Or, so this reads as (the
                                        ' offset's max X shrank And the distance is above the
                                        ' table value) Or (it grew And the distance is below it).
                                        ' For example, a contour ending at x=250 offset by 6 that
                                        ' ends at x=244 has gone the wrong way, so the offset is
                                        ' redone with -6.
                                        If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(innerOffset, IntTable.GetInt(2) <> 0))) <
                                            PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(LastContourReader.GetContour(lastData), IntTable.GetInt(2) <> 0))) And
                                            innerDistance > IntTable.GetDouble(13) Or
                                            PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(innerOffset, IntTable.GetInt(2) <> 0))) >
                                            PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(LastContourReader.GetContour(lastData), IntTable.GetInt(2) <> 0))) And
                                            innerDistance < IntTable.GetDouble(13) Then
                                            innerOffset = SubDOffsetter.Offset(LastContourReader.GetContour(lastData), -innerDistance, IntTable.GetInt(2) <> 0)
                                        End If
                                    Else
                                        innerOffset = CType(GeometryDuplicator.Duplicate(LastContourReader.GetContour(lastData)), SubD)
                                    End If

                                    ' A gap of 1 and a thickness of 3 give -2. The same direction
                                    ' check as for the inner offset follows.
                                    outerDistance = InsertGapReader.GetGap(insertData) - InsertThicknessReader.GetThickness(insertData)
                                    ' This uses the same rule as the inner offset: an
                                    ' equal-to-table distance duplicates the contour, and any
                                    ' other distance offsets it and corrects the sign by comparing
                                    ' max X.
                                    If If(outerDistance = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then
                                        outerOffset = SubDOffsetter.Offset(LastContourReader.GetContour(lastData), outerDistance, IntTable.GetInt(2) <> 0)
                                        If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(outerOffset, IntTable.GetInt(2) <> 0))) <
                                            PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(LastContourReader.GetContour(lastData), IntTable.GetInt(2) <> 0))) And
                                            outerDistance > IntTable.GetDouble(13) Or
                                            PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(outerOffset, IntTable.GetInt(2) <> 0))) >
                                            PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(LastContourReader.GetContour(lastData), IntTable.GetInt(2) <> 0))) And
                                            outerDistance < IntTable.GetDouble(13) Then
                                            outerOffset = SubDOffsetter.Offset(LastContourReader.GetContour(lastData), -outerDistance, IntTable.GetInt(2) <> 0)
                                        End If
                                    Else
                                        outerOffset = CType(GeometryDuplicator.Duplicate(LastContourReader.GetContour(lastData)), SubD)
                                    End If

                                    ' The outer offset becomes a brep. The inner solid is the
                                    ' insert base merged with the inner offset, then cut by that
                                    ' outer brep.
                                    outerBrep = SubDConverter.ToBrep(outerOffset)
                                    Dim unionBrep As Brep = BrepMerger.Merge(doc, InsertBaseReader.GetBase(insertData), SubDConverter.ToBrep(innerOffset))
                                    innerBrep = BrepCutter.Cut(doc, unionBrep, outerBrep, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
                                    ' The merged solid and the outer brep are also added to the
                                    ' document object table, separately from the named export
                                    ' objects added later.
                                    BrepAdder.Add(DocumentAccess2.GetObjects(doc), unionBrep)
                                    BrepAdder.Add(DocumentAccess2.GetObjects(doc), outerBrep)

                                    ' The sole is offset by the thickness. If that offset rises
                                    ' above the insert top's highest Z, the sole is offset the
                                    ' other way. In both cases the result is offset again by the
                                    ' thickness scaled by the same table entry, with the sign set
                                    ' so it runs back towards the sole.
                                    Dim shellOffset As SubD = SubDOffsetter.Offset(InsertSoleReader.GetSole(insertData), thickness, IntTable.GetInt(0) <> 0)
                                    Dim shellOffsetBrep As Brep
                                    If CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(shellOffset, IntTable.GetInt(2) <> 0))) >
                                        CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(InsertTopReader.GetTop(insertData), IntTable.GetInt(2) <> 0))) Then
                                        shellOffset = SubDOffsetter.Offset(InsertSoleReader.GetSole(insertData), -thickness, IntTable.GetInt(0) <> 0)
                                        shellOffsetBrep = SubDConverter.ToBrep(SubDOffsetter.Offset(shellOffset, thickness * IntTable.GetDouble(1), IntTable.GetInt(2) <> 0))
                                    Else
                                        shellOffsetBrep = SubDConverter.ToBrep(SubDOffsetter.Offset(shellOffset, -thickness * IntTable.GetDouble(1), IntTable.GetInt(2) <> 0))
                                    End If

                                    ' The box's X range is a pair of table fractions of the last
                                    ' length. Its Y range is the inner and outer point Y, each
                                    ' moved inward by the wall width times a table factor. The Z
                                    ' range comes from two table entries.
                                    Dim minX As Double = LastLengthReader.GetLength(lastData) * IntTable.GetDouble(41)
                                    Dim maxX As Double = LastLengthReader.GetLength(lastData) * IntTable.GetDouble(42)
                                    Dim minY As Double = PointYReader2.GetY(LastInnerPointReader.GetPoint(lastData)) + SingletonHolder518.GetWallWidth(lastData) * IntTable.GetDouble(14)
                                    Dim maxY As Double = PointYReader2.GetY(LastOuterPointReader.GetPoint(lastData)) - SingletonHolder518.GetWallWidth(lastData) * IntTable.GetDouble(14)
                                    Dim innerBox As New BoundingBox(New Point3d(minX, minY, IntTable.GetDouble(43)), New Point3d(maxX, maxY, IntTable.GetDouble(29)))
                                    ' The outer box widens the inner box's Y range by the insert
                                    ' gap on each side. If the inner box spans Y -38 to 38 and the
                                    ' gap is 1, the outer box spans -39 to 39.
                                    minY = PointYReader2.GetY(LastInnerPointReader.GetPoint(lastData)) + SingletonHolder518.GetWallWidth(lastData) * IntTable.GetDouble(14) - InsertGapReader.GetGap(insertData)
                                    maxY = PointYReader2.GetY(LastOuterPointReader.GetPoint(lastData)) - SingletonHolder518.GetWallWidth(lastData) * IntTable.GetDouble(14) + InsertGapReader.GetGap(insertData)
                                    Dim outerBox As New BoundingBox(New Point3d(minX, minY, IntTable.GetDouble(43)), New Point3d(maxX, maxY, IntTable.GetDouble(29)))

                                    ' This finds u and v on the first face of the last surface at
                                    ' the point closest to the origin. The normal there decides
                                    ' which way the wall offsets run.
                                    SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(LastSurfaceReader.GetSurface(lastData)), IntTable.GetInt(0)), OriginProvider.GetOrigin(), u, v)
                                    ' Both distances are late-bound Object sums. A is gap plus
                                    ' width. B adds the rim and the last size times a table
                                    ' factor. A gap of 1, a width of 2 and a rim of 1.5 give A = 3
                                    ' and B = 4.5 plus the size term.
                                    Dim wallOffsetA As Object = ObjectAdder.Add(InsertGapReader.GetGap(insertData), InsertWidthReader.GetWidth(insertData))
                                    Dim wallOffsetB As Object = ObjectAdder.Add(ObjectAdder.Add(ObjectAdder.Add(InsertGapReader.GetGap(insertData), InsertWidthReader.GetWidth(insertData)),
                                                                                                InsertRimReader.GetRim(insertData)),
                                                                                SingletonHolder468.GetSize(lastData) * IntTable.GetDouble(14))
                                    Dim normal As Vector3d = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(LastSurfaceReader.GetSurface(lastData)), IntTable.GetInt(0)), u, v)
                                    Dim wallBrep As Brep
                                    ' The sign of the normal's Z component against the table value
                                    ' decides the offsets. On one side the surface moves by -A and
                                    ' thickens by B; on the other it moves by A and thickens by
                                    ' -B. This keeps the wall on a consistent side whichever way
                                    ' the face is oriented.
                                    If VectorAxisClassifierC.GetZ(normal) > IntTable.GetDouble(13) Then
                                        Dim wallSurface As Surface = CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(LastSurfaceReader.GetSurface(lastData)), IntTable.GetInt(0)),
                                                                                            ObjectToDouble.Convert(ObjectNegator.Negate(wallOffsetA)), IntTable.GetDouble(16))
                                        ' Only the first brep from the offset call is kept, and
                                        ' both Boolean arguments come from the same table entry.
                                        wallBrep = BrepOffsetter.CreateOffset(BrepSelector2.FromSurface(wallSurface), ObjectToDouble.Convert(wallOffsetB),
                                                                              IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetDouble(16), Nothing, Nothing)(IntTable.GetInt(0))
                                    Else
                                        Dim wallSurfaceReverse As Surface = CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(LastSurfaceReader.GetSurface(lastData)), IntTable.GetInt(0)),
                                                                                                   ObjectToDouble.Convert(wallOffsetA), IntTable.GetDouble(16))
                                        wallBrep = BrepOffsetter.CreateOffset(BrepSelector2.FromSurface(wallSurfaceReverse), ObjectToDouble.Convert(ObjectNegator.Negate(wallOffsetB)),
                                                                              IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetDouble(16), Nothing, Nothing)(IntTable.GetInt(0))
                                    End If

                                    ' The face is offset by the gap. If that copy's highest Z is
                                    ' above the original face's, it is redone with the negated gap
                                    ' so the edge surface lies below.
                                    Dim edgeSurface As Surface = CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(LastSurfaceReader.GetSurface(lastData)), IntTable.GetInt(0)),
                                                                                        InsertGapReader.GetGap(insertData), IntTable.GetDouble(16))
                                    If CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(edgeSurface, IntTable.GetInt(2) <> 0))) >
                                        CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(FaceExtractor.GetFace(BrepAccess.GetFaces(LastSurfaceReader.GetSurface(lastData)), IntTable.GetInt(0)), IntTable.GetInt(2) <> 0))) Then
                                        edgeSurface = CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(LastSurfaceReader.GetSurface(lastData)), IntTable.GetInt(0)),
                                                                             -InsertGapReader.GetGap(insertData), IntTable.GetDouble(16))
                                    End If
                                    ' The closest-point lookup is repeated on the edge surface
                                    ' itself, because its normal can differ from the original
                                    ' face's. That normal sets the sign of the rim-plus-size
                                    ' thickening below.
                                    SurfaceClosestPointSetter.ClosestPoint(edgeSurface, OriginProvider.GetOrigin(), u, v)
                                    normal = VectorOps.NormalAt(edgeSurface, u, v)
                                    Dim edgeBrep As Brep
                                    If VectorAxisClassifierC.GetZ(normal) > IntTable.GetDouble(13) Then
                                        edgeBrep = BrepOffsetter.CreateOffset(BrepSelector2.FromSurface(edgeSurface), InsertRimReader.GetRim(insertData) + SingletonHolder468.GetSize(lastData) * IntTable.GetDouble(14),
                                                                              IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetDouble(16), Nothing, Nothing)(IntTable.GetInt(0))
                                    Else
                                        edgeBrep = BrepOffsetter.CreateOffset(BrepSelector2.FromSurface(edgeSurface), -InsertRimReader.GetRim(insertData) - SingletonHolder468.GetSize(lastData) * IntTable.GetDouble(14),
                                                                              IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetDouble(16), Nothing, Nothing)(IntTable.GetInt(0))
                                    End If

                                    ' The top of the last is offset by width plus gap. If the
                                    ' offset's max X ends up smaller than the original top's, the
                                    ' offset is redone with the negated sum, so it always grows
                                    ' outward along X.
                                    Dim topOffset As SubD = SubDOffsetter.Offset(LastTopReader.GetTop(lastData),
                                                                                 ObjectToDouble.Convert(ObjectAdder.Add(InsertWidthReader.GetWidth(insertData), InsertGapReader.GetGap(insertData))),
                                                                                 IntTable.GetInt(2) <> 0)
                                    If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(topOffset, IntTable.GetInt(2) <> 0))) <
                                        PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(LastTopReader.GetTop(lastData), IntTable.GetInt(2) <> 0))) Then
                                        topOffset = SubDOffsetter.Offset(LastTopReader.GetTop(lastData),
                                                                         ObjectToDouble.Convert(ObjectNegator.Negate(ObjectAdder.Add(InsertWidthReader.GetWidth(insertData), InsertGapReader.GetGap(insertData)))),
                                                                         IntTable.GetInt(2) <> 0)
                                    End If

                                    ' The pad is built in order: the insert base merged with the
                                    ' inner box, then merged with the wall, then cut by the top
                                    ' offset. The cut comes last so it removes material from
                                    ' everything merged before it.
                                    padBrep = BrepMerger.Merge(doc, InsertBaseReader.GetBase(insertData), BoundingBoxConverter.ToBrep(innerBox))
                                    padBrep = BrepMerger.Merge(doc, padBrep, wallBrep)
                                    padBrep = BrepCutter.Cut(doc, padBrep, SubDConverter.ToBrep(topOffset), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
                                End If

                                ' These are used only inside the style block below, which adds
                                ' named curves and breps for a script to act on.
                                Dim railCurve As NurbsCurve
                                Dim profileCurve As NurbsCurve
                                Dim exportAttributes As ObjectAttributes
                                Dim railId, profileId, outlineId, shellId As Guid
                                Dim partIds As List(Of Guid)
                                Dim script As String

                                ' Two text comparisons on the insert style, joined by a
                                ' non-short-circuit Or. Either match starts the export round trip
                                ' through the document.
                                If SingletonHolder574.CompareText(InsertStyleReader.GetStyle(insertData), StringTable.GetString(23023), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Or
                                    SingletonHolder574.CompareText(InsertStyleReader.GetStyle(insertData), StringTable.GetString(22980), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then

                                    ' The manual-mode flag picks the rail source. One case
                                    ' rebuilds a curve from the last; the other duplicates the
                                    ' curve held by the plug-in context.
                                    If If(SettingsModeReader.IsManualMode(settings), 1, 0) = IntTable.GetInt(0) Then
                                        railCurve = CurveOffsetter.Rebuild(CurveFactory.Create(CurveSourceFinder.GetCurve(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())), CurveOptionFactory.Create()),
                                                                           IntTable.GetInt(19), IntTable.GetInt(1), IntTable.GetInt(0) <> 0)
                                    Else
                                        railCurve = CType(CurveDuplicator.Duplicate(PlugInCurveReader.GetCurve(SingletonHolder535.GetContext(SingletonHolder455.GetPlugIn()))), NurbsCurve)
                                    End If

                                    ' The rail is reversed when its start lies to the right of its
                                    ' end in X, so later parameter lookups and the profile line
                                    ' all run in increasing X.
                                    If PointXReader2.GetX(PointReader.GetStart(railCurve)) > PointXReader2.GetX(AnchorPointReader.GetEnd(railCurve)) Then CurveDisposer.Reverse(railCurve)

                                    ' For the first style, the rail is trimmed from its start to
                                    ' the parameter closest to the last's toe point. A straight
                                    ' piece along X, as long as the part cut off, is then joined
                                    ' to its end. A 270-long rail trimmed to 240 gets a 30-long
                                    ' extension, so the profile keeps the rail's full length.
                                    If SingletonHolder574.CompareText(InsertStyleReader.GetStyle(insertData), StringTable.GetString(23023), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                                        CurveParameterFinder.ClosestPoint(railCurve, PointReader.GetStart(railCurve), startParam)
                                        CurveParameterFinder.ClosestPoint(railCurve, LastToePointReader.GetPoint(lastData), endParam)
                                        Dim trimmedRail As Curve = CurveTrimmer.Trim(railCurve, startParam, endParam)
                                        Dim extension As Double = CurveLengthCalculator.GetLength(railCurve) - CurveLengthCalculator.GetLength(trimmedRail)
                                        Dim extensionLine As New Line(AnchorPointReader.GetEnd(trimmedRail),
                                                                      MidpointCalculator.Add(AnchorPointReader.GetEnd(trimmedRail), New Vector3d(extension, IntTable.GetDouble(13), IntTable.GetDouble(13))))
                                        ' The array size and both slot indices come from the
                                        ' integer table. The trimmed rail and the extension line
                                        ' are placed in it, and only the first joined curve is
                                        ' kept.
                                        Dim segments(IntTable.GetInt(4) - 1) As Curve
                                        segments(IntTable.GetInt(0)) = trimmedRail
                                        segments(IntTable.GetInt(2)) = CurveConverter2.ToCurve(extensionLine)
                                        profileCurve = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.Join(segments)(IntTable.GetInt(0)))
                                        profileCurve = CurveOffsetter.Rebuild(profileCurve, IntTable.GetInt(3), IntTable.GetInt(1), IntTable.GetInt(0) <> 0)
                                    Else
                                        CurveParameterFinder.ClosestPoint(railCurve, PointReader.GetStart(railCurve), startParam)
                                        CurveParameterFinder.ClosestPoint(railCurve, LastToePointReader.GetPoint(lastData), endParam)
                                        ' For the other style, the profile is a straight line
                                        ' starting at the rail's start X and running along X for
                                        ' the rail's full length.
                                        Dim straightLine As New Line(New Point3d(PointXReader2.GetX(PointReader.GetStart(railCurve)), IntTable.GetDouble(13), IntTable.GetDouble(13)),
                                                                     New Point3d(PointXReader2.GetX(PointReader.GetStart(railCurve)) + CurveLengthCalculator.GetLength(railCurve), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                        profileCurve = CurveConverter2.ToCurve(straightLine)
                                        profileCurve = CurveOffsetter.Rebuild(profileCurve, IntTable.GetInt(3), IntTable.GetInt(1), IntTable.GetInt(0) <> 0)
                                    End If

                                    ' The rail is rebuilt with the same table point count and
                                    ' degree as the profile, so both curves the script sees have
                                    ' matching structure.
                                    railCurve = CurveOffsetter.Rebuild(railCurve, IntTable.GetInt(3), IntTable.GetInt(1), IntTable.GetInt(0) <> 0)

                                    ' One attributes object is reused: its name is changed before
                                    ' each add, so every temporary object carries its own name
                                    ' from the string table.
                                    exportAttributes = New ObjectAttributes()
                                    AttributeNameSetter.SetName(exportAttributes, StringTable.GetString(22790))
                                    railId = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), railCurve, exportAttributes)
                                    AttributeNameSetter.SetName(exportAttributes, StringTable.GetString(22484))
                                    profileId = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.ToNurbsCurve(profileCurve), exportAttributes)
                                    AttributeNameSetter.SetName(exportAttributes, StringTable.GetString(22275))
                                    outlineId = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), offsetCurve, exportAttributes)
                                    AttributeNameSetter.SetName(exportAttributes, StringTable.GetString(22378))
                                    shellId = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), shellBrep, exportAttributes)

                                    ' Each part gets the same name prefix followed by its index,
                                    ' so the script fragments added per index below can refer to
                                    ' them one by one.
                                    partIds = GuidListFactory.Create()
                                    For index As Integer = IntTable.GetInt(0) To BrepCounter.Count(parts) - IntTable.GetInt(2) Step IntTable.GetInt(2)
                                        AttributeNameSetter.SetName(exportAttributes, TextFormatter3.Concat(StringTable.GetString(22372), IntFormatter.Format(index)))
                                        GuidListAdder.Add(partIds, MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), BrepItemPicker.Item(parts, index), exportAttributes))
                                    Next

                                    If SubDEnabledCheck.IsEnabled(lastData) And InsertOptionCheck.IsEnabled(insertData) And InsertOptionCheck.IsEnabled(insertData) Then
                                        AttributeNameSetter.SetName(exportAttributes, StringTable.GetString(22347))
                                        padId = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), padBrep, exportAttributes)
                                        AttributeNameSetter.SetName(exportAttributes, StringTable.GetString(22340))
                                        innerId = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), innerBrep, exportAttributes)
                                        AttributeNameSetter.SetName(exportAttributes, StringTable.GetString(22154))
                                        outerId = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), outerBrep, exportAttributes)
                                    End If

                                    ' The script starts from a fixed string, gets one fragment per
                                    ' part index, optionally fragments for the three SubD solids,
                                    ' and an extra fragment when export is enabled in the
                                    ' settings. It is then wrapped with a prefix and suffix before
                                    ' it runs.
                                    script = StringTable.GetString(22097)
                                    For index As Integer = IntTable.GetInt(0) To BrepCounter.Count(parts) - IntTable.GetInt(2) Step IntTable.GetInt(2)
                                        script = TextFormatter4.Concat(script, StringTable.GetString(26946), IntFormatter.Format(index), StringTable.GetString(26739))
                                    Next
                                    If SubDEnabledCheck.IsEnabled(lastData) And InsertOptionCheck.IsEnabled(insertData) And InsertOptionCheck.IsEnabled(insertData) Then
                                        script = TextFormatter3.Concat(script, StringTable.GetString(25934))
                                        script = TextFormatter3.Concat(script, StringTable.GetString(25634))
                                        script = TextFormatter3.Concat(script, StringTable.GetString(25505))
                                    End If
                                    If SettingsExportFlag.IsEnabled(settings) Then script = TextFormatter3.Concat(script, StringTable.GetString(31655))
                                    script = TextFormatter3.Concat(script, StringTable.GetString(31630))
                                    CommandPrompt2.RunScript(TextFormatter2.Concat(StringTable.GetString(31520), script, StringTable.GetString(31509)), IntTable.GetInt(0) <> 0)

                                    ' The shell, outline and parts are read back from the document
                                    ' by their IDs, because the script may change them in place.
                                    ' TryCast yields Nothing when the object found holds a
                                    ' different geometry type.
                                    shellBrep = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), shellId)), Brep)
                                    offsetCurve = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), outlineId)), Curve)
                                    ' The parts list is replaced, not cleared, and is filled in
                                    ' the same order as partIds so each index still matches its
                                    ' name.
                                    parts = BrepListFactory.Create()
                                    For index As Integer = IntTable.GetInt(0) To GuidListCount.Count(partIds) - IntTable.GetInt(2) Step IntTable.GetInt(2)
                                        BrepListAdder.Add(parts, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), GuidListItem.Item(partIds, index))), Brep))
                                    Next
                                    If SubDEnabledCheck.IsEnabled(lastData) And InsertOptionCheck.IsEnabled(insertData) Then
                                        padBrep = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), padId)), Brep)
                                        innerBrep = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), innerId)), Brep)
                                        outerBrep = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), outerId)), Brep)
                                    End If

                                    ' Every temporary object added for the script is deleted after
                                    ' its geometry has been read back. The read-back happens
                                    ' first, or the later rotate and translate steps would lose
                                    ' their geometry.
                                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), profileId, IntTable.GetInt(2) <> 0)
                                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), outlineId, IntTable.GetInt(2) <> 0)
                                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), railId, IntTable.GetInt(2) <> 0)
                                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), shellId, IntTable.GetInt(2) <> 0)
                                    For index As Integer = IntTable.GetInt(0) To GuidListCount.Count(partIds) - IntTable.GetInt(2) Step IntTable.GetInt(2)
                                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), GuidListItem.Item(partIds, index), IntTable.GetInt(2) <> 0)
                                    Next
                                    If SubDEnabledCheck.IsEnabled(lastData) And InsertOptionCheck.IsEnabled(insertData) Then
                                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), innerId, IntTable.GetInt(2) <> 0)
                                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), padId, IntTable.GetInt(2) <> 0)
                                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), outerId, IntTable.GetInt(2) <> 0)
                                    End If
                                End If

                                ' A rotation is applied only when the insert angle differs from
                                ' the table value. All pieces turn by the same angle about the
                                ' same axis and origin, so they stay aligned with one another.
                                If If(InsertRotationReader.GetAngle(insertData) = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then
                                    If SubDEnabledCheck.IsEnabled(lastData) And InsertOptionCheck.IsEnabled(insertData) Then
                                        GeometryRotator.Rotate(padBrep, InsertRotationReader.GetAngle(insertData), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())
                                        GeometryRotator.Rotate(innerBrep, InsertRotationReader.GetAngle(insertData), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())
                                        GeometryRotator.Rotate(outerBrep, InsertRotationReader.GetAngle(insertData), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())
                                    End If
                                    GeometryRotator.Rotate(shellBrep, InsertRotationReader.GetAngle(insertData), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())
                                    GeometryRotator.Rotate(offsetCurve, InsertRotationReader.GetAngle(insertData), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())
                                    For index As Integer = IntTable.GetInt(0) To BrepCounter.Count(parts) - IntTable.GetInt(2) Step IntTable.GetInt(2)
                                        GeometryRotator.Rotate(BrepItemPicker.Item(parts, index), InsertRotationReader.GetAngle(insertData), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())
                                    Next

                                    ' Each piece is moved by the vector from the shell's
                                    ' bounding-box min corner to the last body's min corner. The
                                    ' shell is moved last because its min corner is the reference;
                                    ' moving it first would make the later vectors zero.
                                    If SubDEnabledCheck.IsEnabled(lastData) And InsertOptionCheck.IsEnabled(insertData) Then
                                        SurfaceSetter.Translate(padBrep, CurveFactory2.Subtract(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(LastBodyReader.GetBody(lastData), IntTable.GetInt(2) <> 0)),
                                                                                                BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0))))
                                        SurfaceSetter.Translate(innerBrep, CurveFactory2.Subtract(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(LastBodyReader.GetBody(lastData), IntTable.GetInt(2) <> 0)),
                                                                                                  BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0))))
                                        SurfaceSetter.Translate(outerBrep, CurveFactory2.Subtract(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(LastBodyReader.GetBody(lastData), IntTable.GetInt(2) <> 0)),
                                                                                                  BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0))))
                                    End If
                                    SurfaceSetter.Translate(offsetCurve, CurveFactory2.Subtract(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(LastBodyReader.GetBody(lastData), IntTable.GetInt(2) <> 0)),
                                                                                                BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0))))
                                    For index As Integer = IntTable.GetInt(0) To BrepCounter.Count(parts) - IntTable.GetInt(2) Step IntTable.GetInt(2)
                                        SurfaceSetter.Translate(BrepItemPicker.Item(parts, index), CurveFactory2.Subtract(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(LastBodyReader.GetBody(lastData), IntTable.GetInt(2) <> 0)),
                                                                                                                         BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0))))
                                    Next
                                    SurfaceSetter.Translate(shellBrep, CurveFactory2.Subtract(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(LastBodyReader.GetBody(lastData), IntTable.GetInt(2) <> 0)),
                                                                                              BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0))))

                                    ' After alignment, every piece is shifted along X by the
                                    ' negated last length. The shell is again shifted last, though
                                    ' this shift does not depend on it.
                                    If SubDEnabledCheck.IsEnabled(lastData) And InsertOptionCheck.IsEnabled(insertData) Then
                                        SurfaceSetter.Translate(padBrep, New Vector3d(-LastLengthReader.GetLength(lastData), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                        SurfaceSetter.Translate(innerBrep, New Vector3d(-LastLengthReader.GetLength(lastData), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                        SurfaceSetter.Translate(outerBrep, New Vector3d(-LastLengthReader.GetLength(lastData), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                    End If
                                    SurfaceSetter.Translate(offsetCurve, New Vector3d(-LastLengthReader.GetLength(lastData), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                    For index As Integer = IntTable.GetInt(0) To BrepCounter.Count(parts) - IntTable.GetInt(2) Step IntTable.GetInt(2)
                                        SurfaceSetter.Translate(BrepItemPicker.Item(parts, index), New Vector3d(-LastLengthReader.GetLength(lastData), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                    Next
                                    SurfaceSetter.Translate(shellBrep, New Vector3d(-LastLengthReader.GetLength(lastData), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                End If

                                ' The new attributes object is replaced straight away by the one
                                ' built from the plug-in settings. The shell and every part are
                                ' then added to the document with those attributes.
                                Dim attributes As ObjectAttributes = New ObjectAttributes()
                                attributes = CType(AttributeBuilder.Build(SingletonHolder476.GetSettings(SingletonHolder455.GetPlugIn())), ObjectAttributes)
                                MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), shellBrep, attributes)
                                For index As Integer = IntTable.GetInt(0) To BrepCounter.Count(parts) - IntTable.GetInt(2) Step IntTable.GetInt(2)
                                    MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), BrepItemPicker.Item(parts, index), attributes)
                                Next

                                ' The base is made by extruding the offset curve along a vector
                                ' from the table and thickening it by the insert shell thickness.
                                ' If the solid's max X is smaller than the surface's, the
                                ' thickening is redone with the negated thickness.
                                If InsertOptionCheck.IsEnabled(insertData) Then
                                    Dim baseSurface As Surface = SurfaceExtruder.Extrude(offsetCurve, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(11)))
                                    Dim baseBrep As Brep = BrepOffsetter.CreateOffset(BrepSelector2.FromSurface(baseSurface), InsertShellThicknessReader.GetShellThickness(insertData),
                                                                                      IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetDouble(16), Nothing, Nothing)(IntTable.GetInt(0))
                                    If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(baseBrep, IntTable.GetInt(2) <> 0))) <
                                        PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(baseSurface, IntTable.GetInt(2) <> 0))) Then
                                        baseBrep = BrepOffsetter.CreateOffset(BrepSelector2.FromSurface(baseSurface), -InsertShellThicknessReader.GetShellThickness(insertData),
                                                                              IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetDouble(16), Nothing, Nothing)(IntTable.GetInt(0))
                                    End If

                                    ' The clip box sits on a plane through the shell's
                                    ' bounding-box min corner. Its Z interval runs from a table
                                    ' value down to the negated insert depth, so a depth of 5
                                    ' makes it end at -5 from that corner.
                                    Dim clipBox As New Box(New Plane(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0)), NullVectorSource.GetVector()),
                                                           New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)),
                                                           New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)),
                                                           New Interval(IntTable.GetDouble(44), -InsertDepthReader.GetDepth(insertData)))
                                    Dim clippedBase As Brep = BrepCutter.Cut(doc, baseBrep, BoxConverter.ToBrep(clipBox), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)

                                    ' The base's X and Z extents after clipping are read once. The
                                    ' cut-mode boxes below are placed as fractions of these spans.
                                    Dim cutBox As Box
                                    Dim baseMaxX As Double = PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(clippedBase, IntTable.GetInt(2) <> 0)))
                                    Dim baseMinX As Double = PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(clippedBase, IntTable.GetInt(2) <> 0)))
                                    Dim baseMaxZ As Double = CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(clippedBase, IntTable.GetInt(2) <> 0)))
                                    Dim baseMinZ As Double = CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(clippedBase, IntTable.GetInt(2) <> 0)))

                                    ' Each cut-mode string picks a box. The first three place a
                                    ' plane at a table fraction along the base's X span, and the
                                    ' last three at a fraction of its Z span. For a base from X 20
                                    ' to 280 and a fraction of 0.5, the plane sits at 20 + 0.5 ×
                                    ' 260 = 150.
                                    If SingletonHolder574.CompareText(InsertCutReader.GetCutMode(insertData), StringTable.GetString(31446), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                                        cutBox = New Box(New Plane(New Point3d(baseMinX + IntTable.GetDouble(45) * (baseMaxX - baseMinX), IntTable.GetDouble(13), IntTable.GetDouble(13)),
                                                                   New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(21))),
                                                         New Interval(IntTable.GetDouble(13), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)))
                                    ElseIf SingletonHolder574.CompareText(InsertCutReader.GetCutMode(insertData), StringTable.GetString(31294), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                                        cutBox = New Box(New Plane(New Point3d(baseMinX + IntTable.GetDouble(28) * (baseMaxX - baseMinX), IntTable.GetDouble(13), IntTable.GetDouble(13)),
                                                                   New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(21))),
                                                         New Interval(IntTable.GetDouble(13), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)))
                                    ElseIf SingletonHolder574.CompareText(InsertCutReader.GetCutMode(insertData), StringTable.GetString(31354), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                                        cutBox = New Box(New Plane(New Point3d(baseMinX + IntTable.GetDouble(46) * (baseMaxX - baseMinX), IntTable.GetDouble(13), IntTable.GetDouble(13)),
                                                                   New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(21))),
                                                         New Interval(IntTable.GetDouble(13), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)))
                                    ElseIf SingletonHolder574.CompareText(InsertCutReader.GetCutMode(insertData), StringTable.GetString(31031), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                                        cutBox = New Box(New Plane(New Point3d(IntTable.GetDouble(13), IntTable.GetDouble(13), baseMinZ + IntTable.GetDouble(46) * (baseMaxZ - baseMinZ)),
                                                                   New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(21))),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(47), IntTable.GetDouble(13)))
                                    ElseIf SingletonHolder574.CompareText(InsertCutReader.GetCutMode(insertData), StringTable.GetString(30981), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                                        cutBox = New Box(New Plane(New Point3d(IntTable.GetDouble(13), IntTable.GetDouble(13), baseMinZ + IntTable.GetDouble(28) * (baseMaxZ - baseMinZ)),
                                                                   New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(21))),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(13)))
                                    ElseIf SingletonHolder574.CompareText(InsertCutReader.GetCutMode(insertData), StringTable.GetString(31088), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                                        cutBox = New Box(New Plane(New Point3d(IntTable.GetDouble(13), IntTable.GetDouble(13), baseMinZ + IntTable.GetDouble(45) * (baseMaxZ - baseMinZ)),
                                                                   New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(21))),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(13)))
                                    Else
                                        ' Box is a structure, so an unmatched cut mode leaves
                                        ' cutBox at its default value rather than a null
                                        ' reference. The IsNot Nothing test on the converted brep
                                        ' below then decides whether anything is merged.
                                        cutBox = Nothing
                                    End If

                                    ' The cut box is merged into the base. When the last uses
                                    ' SubD, the base is then split by the outer brep and only the
                                    ' first piece is kept.
                                    If BoxConverter.ToBrep(cutBox) IsNot Nothing Then clippedBase = BrepMerger.Merge(doc, clippedBase, BoxConverter.ToBrep(cutBox))
                                    If SubDEnabledCheck.IsEnabled(lastData) Then clippedBase = BrepSplitter.Split(clippedBase, outerBrep, IntTable.GetDouble(16))(IntTable.GetInt(0))
                                    MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), clippedBase, attributes)
                                    ' In the SubD case the pad is cut by the same clip box as the
                                    ' base, so both end at the insert depth. The pad and inner
                                    ' solid are then added with the shared attributes.
                                    If SubDEnabledCheck.IsEnabled(lastData) Then padBrep = BrepCutter.Cut(doc, padBrep, BoxConverter.ToBrep(clipBox), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
                                    If SubDEnabledCheck.IsEnabled(lastData) Then
                                        MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), padBrep, attributes)
                                        MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), innerBrep, attributes)
                                    End If
                                End If

                            ElseIf If(InsertBaseCheck.HasBase(insertData), 1, 0) = IntTable.GetInt(0) And If(InsertPadCheck.HasPad(insertData), 1, 0) = IntTable.GetInt(0) Then
                                ' The cutter box is placed at the last size times a table factor
                                ' along X. It is then rotated by the difference between a table
                                ' angle and the last's angle, about a point at size divided by a
                                ' table value.
                                Dim markerBox As New Box(New Plane(New Point3d(SingletonHolder468.GetSize(lastData) * IntTable.GetDouble(3), IntTable.GetDouble(13), IntTable.GetDouble(13)), NullVectorSource.GetVector()),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(13)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)),
                                                         New Interval(IntTable.GetDouble(19), IntTable.GetDouble(20)))
                                Dim cutter As Brep = BoxConverter.ToBrep(markerBox)
                                GeometryRotator.Rotate(cutter, -(IntTable.GetDouble(48) - SingletonHolder519.GetAngle(lastData)), NullVectorSource.GetVector(),
                                                       New Point3d(SingletonHolder468.GetSize(lastData) / IntTable.GetDouble(5), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                ' Splitting the offset curve by the cutter gives pieces. The piece
                                ' whose bounding box reaches farther in X becomes the rim curve,
                                ' and only the first two pieces are compared.
                                Dim pieces As Curve() = CurveIntersectSplitter.Split(offsetCurve, cutter, IntTable.GetDouble(16))
                                Dim rimCurve As Curve
                                If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(pieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0))) >
                                    PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0))) Then
                                    rimCurve = pieces(IntTable.GetInt(0))
                                Else
                                    rimCurve = pieces(IntTable.GetInt(2))
                                End If

                                ' The block is a second box at the same pivot point as the
                                ' cutter's rotation. It is rotated and moved together with the rim
                                ' and shell.
                                markerBox = New Box(New Plane(New Point3d(SingletonHolder468.GetSize(lastData) / IntTable.GetDouble(5), IntTable.GetDouble(13), IntTable.GetDouble(13)), NullVectorSource.GetVector()),
                                                    New Interval(IntTable.GetDouble(11), IntTable.GetDouble(13)),
                                                    New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)),
                                                    New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)))
                                Dim blockBrep As Brep = BoxConverter.ToBrep(markerBox)

                                ' The rim, shell and block each receive the same two rotations in
                                ' the same order: first by the table angle minus the last angle
                                ' minus the insert tilt, then by the table angle about the unit
                                ' vector. Changing the order for one piece would misalign them.
                                GeometryRotator.Rotate(rimCurve, IntTable.GetDouble(48) - SingletonHolder519.GetAngle(lastData) - InsertTiltReader.GetTilt(insertData), NullVectorSource.GetVector(), OriginProvider.GetOrigin())
                                GeometryRotator.Rotate(shellBrep, IntTable.GetDouble(48) - SingletonHolder519.GetAngle(lastData) - InsertTiltReader.GetTilt(insertData), NullVectorSource.GetVector(), OriginProvider.GetOrigin())
                                GeometryRotator.Rotate(blockBrep, IntTable.GetDouble(48) - SingletonHolder519.GetAngle(lastData) - InsertTiltReader.GetTilt(insertData), NullVectorSource.GetVector(), OriginProvider.GetOrigin())
                                GeometryRotator.Rotate(rimCurve, IntTable.GetDouble(48), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())
                                GeometryRotator.Rotate(shellBrep, IntTable.GetDouble(48), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())
                                GeometryRotator.Rotate(blockBrep, IntTable.GetDouble(48), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())

                                ' The rim and block are moved by the vector from the shell's min
                                ' corner to the last body's min corner before the shell itself
                                ' moves. The vector is recomputed each time, so the shell must be
                                ' moved last.
                                SurfaceSetter.Translate(rimCurve, CurveFactory2.Subtract(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(LastBodyReader.GetBody(lastData), IntTable.GetInt(2) <> 0)),
                                                                                         BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0))))
                                SurfaceSetter.Translate(blockBrep, CurveFactory2.Subtract(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(LastBodyReader.GetBody(lastData), IntTable.GetInt(2) <> 0)),
                                                                                          BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0))))
                                SurfaceSetter.Translate(shellBrep, CurveFactory2.Subtract(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(LastBodyReader.GetBody(lastData), IntTable.GetInt(2) <> 0)),
                                                                                          BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0))))

                                ' Inserts with a base shift back by the full last length along X.
                                ' The others shift by the length divided by a table value.
                                If InsertBaseCheck.HasBase(insertData) Then
                                    SurfaceSetter.Translate(rimCurve, New Vector3d(-LastLengthReader.GetLength(lastData), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                    SurfaceSetter.Translate(shellBrep, New Vector3d(-LastLengthReader.GetLength(lastData), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                    SurfaceSetter.Translate(blockBrep, New Vector3d(-LastLengthReader.GetLength(lastData), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                Else
                                    SurfaceSetter.Translate(rimCurve, New Vector3d(-LastLengthReader.GetLength(lastData) / IntTable.GetDouble(1), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                    SurfaceSetter.Translate(shellBrep, New Vector3d(-LastLengthReader.GetLength(lastData) / IntTable.GetDouble(1), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                    SurfaceSetter.Translate(blockBrep, New Vector3d(-LastLengthReader.GetLength(lastData) / IntTable.GetDouble(1), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                                End If

                                If InsertOptionCheck.IsEnabled(insertData) Then
                                    ' The rim curve is extruded along a table vector and thickened
                                    ' by the shell thickness. The result is trimmed by a box
                                    ' anchored at the shell's min corner.
                                    Dim rimSurface As Surface = SurfaceExtruder.Extrude(rimCurve, New Vector3d(IntTable.GetDouble(11), IntTable.GetDouble(13), IntTable.GetDouble(11)))
                                    Dim rimBrep As Brep = BrepOffsetter.CreateOffset(BrepSelector2.FromSurface(rimSurface), InsertShellThicknessReader.GetShellThickness(insertData),
                                                                                     IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetDouble(16), Nothing, Nothing)(IntTable.GetInt(0))
                                    Dim trimBox As New Box(New Plane(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(shellBrep, IntTable.GetInt(2) <> 0)), NullVectorSource.GetVector()),
                                                           New Interval(IntTable.GetDouble(44), IntTable.GetDouble(34)),
                                                           New Interval(IntTable.GetDouble(44), IntTable.GetDouble(34)),
                                                           New Interval(IntTable.GetDouble(44), IntTable.GetDouble(13)))
                                    Dim trimmedRim As Brep = BrepCutter.Cut(doc, rimBrep, BoxConverter.ToBrep(trimBox), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
                                    Dim markerAttributes As ObjectAttributes = New ObjectAttributes()
                                    markerAttributes = CType(AttributeBuilder.Build(SingletonHolder476.GetSettings(SingletonHolder455.GetPlugIn())), ObjectAttributes)
                                    MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), trimmedRim, markerAttributes)
                                    MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), shellBrep, markerAttributes)
                                    ' The rim is divided into the insert's point count, and the
                                    ' points are written into markerPoints. Each point then gets a
                                    ' sphere of the insert's marker radius, added as a brep with
                                    ' the marker attributes.
                                    CurveDivider.Divide(rimCurve, InsertPointCountReader.GetCount(insertData), IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0, markerPoints)
                                    For Each markerPoint As Point3d In markerPoints
                                        Dim marker As New Sphere(markerPoint, InsertMarkerRadiusReader.GetRadius(insertData))
                                        MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), SphereConverter.ToBrep(marker), markerAttributes)
                                    Next
                                End If
                            Else
                                ' When neither branch's flag combination holds, the user gets a
                                ' message and the command returns without refreshing the views.
                                SingletonHolder478.ShowMessage(StringTable.GetString(31047), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(19755))
                                Return commandResult
                            End If
                        End If

                        ' The views are refreshed and redrawn so the added objects show. The
                        ' Result is then set from the table for the successful path.
                        ViewRefresher.Refresh()
                        SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                        commandResult = CType(IntTable.GetInt(0), Result)
                    End If
                End If
            End If
        End If

        ' Every path that does not return early ends here with the Result set by the branch it
        ' took.
        Return commandResult
    End Function

End Class

End Namespace
