' Builds a joint between two parts recorded by the plugin and cuts it into them. A single Rhino
' command first settles an anchor point, either computed from ring curves or picked by the user on
' a temporary preview mesh. It then places a base plane and an offset plane there, and from them
' builds ring-shaped shells, a filleted box, pins, hit-point spheres, an optional marker and an
' optional clip. These solids are subtracted from the top and bottom pieces of the recorded part,
' and the results are added to the document. Optionally a second, flattened layout of the pieces
' is added. Nearly every dimension is read from the plugin's last cut, and nearly every constant
' from IntTable, so the geometry steps depend on the order in which they run.
Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports Rhino.UI
Namespace BrariRex
''' <summary>
''' The ScriptRunner command style is the RhinoCommon marker for commands that may run scripted
''' commands while they execute.
''' </summary>
<CommandStyle(Style.ScriptRunner)> _
Public Class CreateAlphaJoint
    Inherits Command

    ''' <summary>
    ''' Holds the object most recently created by the constructor; Instance returns Nothing until a
    ''' constructor has run.
    ''' </summary>
    Private Shared _instance As CreateAlphaJoint
    Public Sub New()
        _instance = Me
    End Sub

    Public Shared ReadOnly Property Instance As CreateAlphaJoint
        Get
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' The command name is looked up in StringTable rather than written inline; Rhino expects each
    ''' command's English name to be unique among loaded commands.
    ''' </summary>
    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return StringTable.GetString(32330)
        End Get
    End Property

    ''' <summary>
    ''' Runs in stages: plugin gates, finding the first point, removing the source object, a
    ''' placement loop that settles the planes, building the cutters, Boolean subtraction, adding
    ''' the results, and an optional layout. Most tests compare a Boolean's 1/0 form with
    ''' IntTable.GetInt(0), and flags are passed as IntTable comparisons, so which branch runs
    ''' follows those table entries. Keep that form when editing, and keep parallel branches written
    ''' the same way.
    ''' </summary>
    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
        ' These locals are shared across stages; intersectionPoints in particular is overwritten
        ' by every intersection call, so each read must follow the call whose result it means to
        ' use.
        Dim firstPoint, secondPoint As Point3d
        Dim intersectionPoints As Point3d() = Nothing
        Dim jointShellA, jointShellACopy, jointSolidB, jointSolidBCopy, markerBrep, clipBrep As Brep
        Dim startParameter, secondParameter As Double
        Dim intersectionCurves As Curve() = Nothing
        Dim clipId As Guid

        ' When the installation test matches the table entry, plugin files are copied and the
        ' command returns at once with the Result cast from IntTable entry 1; no geometry is
        ' touched.
        If If(SingletonHolder471.IsInstalled(SingletonHolder455.GetPlugin()), 1, 0) = IntTable.GetInt(0) Then
            SingletonHolder472.CopyPluginFiles(SingletonHolder455.GetPlugin())
            Return CType(IntTable.GetInt(1), Result)
        End If

        ' When the licence test matches, StateApplier.Apply receives the plugin, the document and
        ' three table-derived flags; the command carries on afterwards either way.
        If If(PluginCheckAlt.IsLicensed(SingletonHolder455.GetPlugin()), 1, 0) = IntTable.GetInt(0) Then StateApplier.Apply(SingletonHolder455.GetPlugin(), doc, IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0)

        If If(PluginCheckAlt.IsLicensed(SingletonHolder455.GetPlugin()), 1, 0) = IntTable.GetInt(0) Then StateApplier.Apply(SingletonHolder455.GetPlugin(), doc, IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0)

        ' VB's And evaluates both sides, so GetMode, CompareText, GetLastCut and IsSupported all
        ' run even when the first comparison already fails. When both match, control jumps to the
        ' label at the end and the command reports Success without building anything.
        If SingletonHolder574.CompareText(SingletonHolder573.GetMode(SingletonHolder455.GetPlugin()), StringTable.GetString(32086), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) And If(ObjectTypeChecks.IsSupported(SingletonHolder456.GetLastCut(SingletonHolder455.GetPlugin())), 1, 0) = IntTable.GetInt(0) Then
            GoTo EndofFunction
        End If

        ' The bake state is set before any document objects are created or deleted below.
        SingletonHolder473.SetBakeState(SingletonHolder455.GetPlugin(), IntTable.GetInt(0) <> 0)

        ' Reaches the panel through the plugin's m_UserControl, so that control must already exist
        ' when the command runs.
        SingletonHolder475.ResetContext(SingletonHolder474.GetPanel(SingletonHolder455.GetPlugin().m_UserControl), IntTable.GetInt(2) <> 0)

        ' When the settings report an absent state, a message box is shown and the command returns
        ' the Result cast from IntTable entry 1 before anything is read from the last cut.
        If SingletonHolder477.IsStateAbsent(SingletonHolder476.GetSettings(SingletonHolder455.GetPlugin())) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(31921), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(31978))
            Return CType(IntTable.GetInt(1), Result)
        End If

        ' lastCut supplies almost every dimension, brep and flag used from here on through the
        ' many reader classes, and lastInsert is read only in the surface branch of the placement
        ' loop.
        Dim lastCut As Last = SingletonHolder456.GetLastCut(SingletonHolder455.GetPlugin())
        Dim lastInsert As Insert = SingletonHolder457.GetLastInsert(SingletonHolder455.GetPlugin())
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetPlugin())

        ' direction starts from a table entry and is forced to -1 for a flipped cut. In the clip
        ' it sets which side along Y the pegs and cut boxes go: with -1, leftStart's Y becomes
        ' leftBase's Y plus clipDepth over the divisor rather than minus it.
        Dim direction As Integer = IntTable.GetInt(2)

        If CurveAnalyzer.IsFlipped(lastCut) Then
            direction = -1
        End If

        ' Two ways to obtain firstPoint. One branch computes it from the cut's ring curves. The
        ' other makes the user pick it, together with a second point, on a temporary mesh of the
        ' source part.
        If If(IsSurfaceRepresentable.Check(lastCut), 1, 0) = IntTable.GetInt(0) Then
            ' DirectCast raises InvalidCastException if the converter returns anything other than
            ' a NurbsCurve; each curve goes through CurveDisposer.Prepare before it is measured.
            Dim topCurve As NurbsCurve = DirectCast(CurveConverter3.ToNurbs(TopRingReader.Read(lastCut)), NurbsCurve)
            CurveDisposer.Prepare(topCurve)
            Dim bottomCurve As NurbsCurve = DirectCast(CurveConverter3.ToNurbs(BottomRingReader.Read(lastCut)), NurbsCurve)
            CurveDisposer.Prepare(bottomCurve)
            ' The two parameters mark the stretch of the bottom curve that runs from its own end
            ' to its point nearest the top curve's end; that stretch is trimmed out next.
            CurveParameterFinder.ClosestPoint(bottomCurve, PointReader.GetEnd(bottomCurve), startParameter)
            CurveParameterFinder.ClosestPoint(bottomCurve, PointReader.GetEnd(topCurve), secondParameter)
            Dim subCurve As Curve = CurveTrimmer.Trim(bottomCurve, startParameter, secondParameter)
            ' The target distance is the trimmed stretch's length plus a share of the top curve's
            ' length scaled by the angle offset. For a stretch of 12, a top curve of 100 and an
            ' offset reading of 30, it is 12 plus 3000 divided by the table value.
            Dim targetLength As Double = CurveLengthCalculator.GetLength(subCurve) + CurveLengthCalculator.GetLength(topCurve) * AngleOffsetReader.Read(lastCut) / IntTable.GetDouble(0)
            ' firstPoint is placed that far along the bottom curve, so changes to either curve or
            ' to the angle offset move the whole joint.
            firstPoint = CurveParameterPoint.PointAtLength(bottomCurve, targetLength)
        Else
            Dim meshAttributes As New ObjectAttributes()
            ' The attributes come from the plugin's settings; the New ObjectAttributes on the line
            ' above is replaced here.
            meshAttributes = DirectCast(AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetPlugin())), ObjectAttributes)
            Dim meshes As Mesh()
            ' Four-way choice of source brep from FlagSettingsReader.IsSet and
            ' CurveClassifier.IsAlternate. The same mapping (Primary, Alternate, Secondary,
            ' SecondaryAlternate) chooses the object deleted after the picks and the breps that
            ' become topResult and bottomResult, so all four places must change together.
            If If(FlagSettingsReader.IsSet(lastCut), 1, 0) = IntTable.GetInt(0) Then
                If If(CurveClassifier.IsAlternate(lastCut), 1, 0) = IntTable.GetInt(0) Then
                    meshes = MeshFactory.FromBrep(PrimaryBrepReader.Read(lastCut))
                Else
                    meshes = MeshFactory.FromBrep(AlternateBrepReader.Read(lastCut))
                End If
            Else
                If If(CurveClassifier.IsAlternate(lastCut), 1, 0) = IntTable.GetInt(0) Then
                    meshes = MeshFactory.FromBrep(SecondaryBrepReader.Read(lastCut))
                Else
                    meshes = MeshFactory.FromBrep(SecondaryAlternateBrepReader.Read(lastCut))
                End If
            End If
            ' All meshes of the chosen brep are merged into one mesh so that a single object id
            ' can restrict both picks.
            Dim previewMesh As New Mesh()
            MeshAppender.Append(previewMesh, meshes)
            ' The preview mesh is added to the document only so points can be picked on it. It is
            ' deleted once both points are confirmed, or when a pick is cancelled.
            Dim meshId As Guid = MeshObjectAdder.Add(DocumentAccess2.GetObjects(doc), previewMesh, meshAttributes)
            ' The views are redrawn so that the preview is visible before the first prompt
            ' appears.
            SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))

            Dim pointAttributes As ObjectAttributes
            Dim firstPointId As Guid
            Dim confirmed As Boolean
            Do
                ' The first pick is limited to the preview mesh; cancelling removes the preview
                ' and ends the command with Cancel, and nothing else has been added yet.
                If ObjectPicker2.GetPoint(doc, meshId, StringTable.GetString(31689), IntTable.GetInt(0) <> 0, firstPoint) = Result.Cancel Then
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), meshId, IntTable.GetInt(2) <> 0)
                    Return Result.Cancel
                End If
                ' The point attributes take their colour from the object itself, set to the
                ' highlight colour; the same attributes are reused for the second point and the
                ' guide line.
                pointAttributes = New ObjectAttributes()
                ColorSourceSetter.Apply(pointAttributes, CType(IntTable.GetInt(2), ObjectColorSource))
                ObjectColorSetter.Apply(pointAttributes, HighlightColorProvider.GetColor())
                firstPointId = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), firstPoint, pointAttributes)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                ' confirmed is reset before each prompt. When its 1/0 form after the Yes/No-style
                ' prompt differs from the table entry the loop ends; otherwise the marker point is
                ' deleted and the user picks again.
                confirmed = IntTable.GetInt(2) <> 0
                PromptReader.GetBool(StringTable.GetString(31245), IntTable.GetInt(0) <> 0, StringTable.GetString(31335), StringTable.GetString(31304), confirmed)
                If Not (If(confirmed, 1, 0) = IntTable.GetInt(0)) Then
                    Exit Do
                End If
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), firstPointId, IntTable.GetInt(2) <> 0)
            Loop

            Dim secondPointId, guideLineId As Guid
            Do
                ' Cancelling the second pick removes the first point and the preview mesh. Any
                ' earlier second point and guide line were already deleted when their pass was
                ' rejected, so nothing temporary is left behind.
                If ObjectPicker2.GetPoint(doc, meshId, StringTable.GetString(31104), IntTable.GetInt(0) <> 0, secondPoint) = Result.Cancel Then
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), firstPointId, IntTable.GetInt(2) <> 0)
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), meshId, IntTable.GetInt(2) <> 0)
                    Return Result.Cancel
                End If
                secondPointId = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), secondPoint, pointAttributes)
                ' The guide line runs from the second point to the first and is lengthened at both
                ' ends by the same table amount, so the user can judge the joint's direction
                ' before confirming.
                Dim guideLine As New Line(secondPoint, firstPoint)
                LineExtender.Extend(guideLine, IntTable.GetDouble(38), IntTable.GetDouble(38))
                guideLineId = LineObjectAdder.Add(DocumentAccess2.GetObjects(doc), guideLine, pointAttributes)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                confirmed = IntTable.GetInt(2) <> 0
                PromptReader.GetBool(StringTable.GetString(31245), IntTable.GetInt(0) <> 0, StringTable.GetString(31335), StringTable.GetString(31304), confirmed)
                If Not (If(confirmed, 1, 0) = IntTable.GetInt(0)) Then
                    Exit Do
                End If
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), secondPointId, IntTable.GetInt(2) <> 0)
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), guideLineId, IntTable.GetInt(2) <> 0)
            Loop

            ' After both points are confirmed, all four temporary objects are removed; only the
            ' coordinates in firstPoint and secondPoint carry on.
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), guideLineId, IntTable.GetInt(2) <> 0)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), secondPointId, IntTable.GetInt(2) <> 0)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), firstPointId, IntTable.GetInt(2) <> 0)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), meshId, IntTable.GetInt(2) <> 0)
            ' secondPoint keeps its own X and Z but takes firstPoint's Y, so the two points share
            ' a Y value. For example, a first pick at (10, 5, 2) and a second at (4, 8, 0) turn
            ' the second into (4, 5, 0).
            secondPoint = New Point3d(PointXReader2.GetX(secondPoint), PointYReader2.GetY(firstPoint), CoordinateZ.GetZ(secondPoint))
        End If

        ' The document object of the source part is deleted here, with the same four-way mapping
        ' used for the preview. The source breps are still read from lastCut afterwards, and the
        ' rebuilt parts are added as new objects near the end.
        If If(FlagSettingsReader.IsSet(lastCut), 1, 0) = IntTable.GetInt(0) Then
            If If(CurveClassifier.IsAlternate(lastCut), 1, 0) = IntTable.GetInt(0) Then
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), PrimaryObjectIdReader.Read(lastCut), IntTable.GetInt(2) <> 0)
            Else
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), AlternateObjectIdReader.Read(lastCut), IntTable.GetInt(2) <> 0)
            End If
        Else
            If If(CurveClassifier.IsAlternate(lastCut), 1, 0) = IntTable.GetInt(0) Then
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), SecondaryObjectIdReader.Read(lastCut), IntTable.GetInt(2) <> 0)
            Else
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), SecondaryAlternateObjectIdReader.Read(lastCut), IntTable.GetInt(2) <> 0)
            End If
        End If

        ' shift begins at the same table value it is compared with on the next line. The first
        ' pass therefore leaves firstPoint where it is, and later passes move it along X.
        Dim shift As Double = IntTable.GetDouble(13)
        Dim basePlane, offsetPlane As Plane
        Dim xform As Transform
        Dim baseSurface, topSolid, bottomSolid, offsetSurface, offsetSolid As Brep
        Dim pathCurve, normalCurve, connectingCurve As NurbsCurve
        Dim offsetPoint As Point3d

        ' Placement loop. Each pass rebuilds the base plane, the two half-space solids, the offset
        ' plane and the offset solid. When the joint-shift reading equals the table value, a
        ' clearance test against the reference brep may raise shift and run the loop again.
        Do
            ' The move accumulates, because firstPoint itself is updated. Each extra pass adds the
            ' new shift plus a fixed table amount to its X.
            If If(shift = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then firstPoint = New Point3d(PointXReader2.GetX(firstPoint) + shift + IntTable.GetDouble(14), PointYReader2.GetY(firstPoint), CoordinateZ.GetZ(firstPoint))

            If If(IsSurfaceRepresentable.Check(lastCut), 1, 0) = IntTable.GetInt(0) Then
                ' In the computed case the plane is built at firstPoint from an inverted world Z
                ' and a vector from NullVectorSource. It is then rotated about world Z through
                ' firstPoint by the cut's curve value plus its rotation angle.
                basePlane = New Plane(firstPoint, VectorUnitizer.Invert(UnitVectorProvider.GetUnitZ()), NullVectorSource.GetVector())
                xform = RotationFactory.Create(CurveLengthProvider.GetValue(lastCut) + RotationAngleReader.Read(lastCut), UnitVectorProvider.GetUnitZ(), firstPoint)
                PlaneTransformer.Apply(basePlane, xform)
            Else
                ' In the picked case the plane's second axis comes from the difference of the two
                ' picks with its Y component overwritten by a table value, so only the X and Z of
                ' the picks steer it.
                Dim placementDirection As Vector3d = CurveFactory2.Subtract(firstPoint, secondPoint)
                placementDirection = New Vector3d(VectorAxisClassifierA.GetX(placementDirection), IntTable.GetDouble(13), VectorAxisClassifierC.GetZ(placementDirection))
                basePlane = New Plane(firstPoint, VectorUnitizer.Invert(UnitVectorProvider.GetUnitZ()), placementDirection)
            End If

            ' A square planar patch with both sides spanning table entries 11 to 12; its single
            ' face is extruded both ways to make the cutters.
            baseSurface = PlaneSurfaceFactory.ToBrep(New PlaneSurface(basePlane, New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)), New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12))))
            ' topSolid is the face swept along the plane normal and bottomSolid the face swept
            ' along the reversed normal. Later, topSolid is cut from the top part and bottomSolid
            ' from the bottom part.
            pathCurve = CurveConverter2.ToNurbs(New Line(firstPoint, MidpointCalculator.Add(firstPoint, VectorScaler3.Multiply(IntTable.GetDouble(12), FrameVectorCalc.GetNormal(basePlane)))))
            topSolid = FaceExtruder.Extrude(BrepFaceIndexer.GetItem(BrepFaceListReader.GetFaces(baseSurface), IntTable.GetInt(0)), pathCurve, IntTable.GetInt(2) <> 0)
            pathCurve = CurveConverter2.ToNurbs(New Line(firstPoint, MidpointCalculator.Add(firstPoint, VectorScaler3.Multiply(IntTable.GetDouble(12), VectorUnitizer.Invert(FrameVectorCalc.GetNormal(basePlane))))))
            bottomSolid = FaceExtruder.Extrude(BrepFaceIndexer.GetItem(BrepFaceListReader.GetFaces(baseSurface), IntTable.GetInt(0)), pathCurve, IntTable.GetInt(2) <> 0)
            ' A line from firstPoint along the plane normal scaled by a table length, used only to
            ' find where the normal meets the part.
            normalCurve = CurveConverter2.ToNurbs(New Line(firstPoint, VectorScaler3.Multiply(IntTable.GetDouble(11), NormalCalc.GetNormal(basePlane))))

            ' In the computed case secondPoint becomes the first hit of that normal with the cut's
            ' brep, or with the insert's brep when the flag test fails. The code indexes the hit
            ' array directly, so at least one hit is expected.
            If If(IsSurfaceRepresentable.Check(lastCut), 1, 0) = IntTable.GetInt(0) Then
                If If(FlagSettingsReader.IsSet(SingletonHolder456.GetLastCut(SingletonHolder455.GetPlugin())), 1, 0) = IntTable.GetInt(0) Then
                    CurveSplitter4.Intersect(normalCurve, BrepArrayConverter.GetBrep(lastCut), IntTable.GetDouble(16), Nothing, intersectionPoints)
                Else
                    CurveSplitter4.Intersect(normalCurve, BrepConverter.GetBrep(lastInsert), IntTable.GetDouble(16), Nothing, intersectionPoints)
                End If
                secondPoint = New Point3d(intersectionPoints(IntTable.GetInt(0)))
            End If

            ' offsetPoint lies the joint-distance reading along the line from secondPoint toward
            ' firstPoint, measured from secondPoint.
            connectingCurve = CurveConverter2.ToNurbs(New Line(secondPoint, firstPoint))
            offsetPoint = CurveParameterPoint.PointAtLength(connectingCurve, JointDistanceReader.Read(lastCut))
            ' Plane is a structure, so this works on a separate plane. It is rotated by the
            ' negated joint depth about world Z through offsetPoint, which tilts the offset plane
            ' relative to the base plane about that point.
            offsetPlane = New Plane(basePlane)
            xform = RotationFactory.Create(-JointDepthReader.Read(lastCut), UnitVectorProvider.GetUnitZ(), offsetPoint)
            PlaneTransformer.Apply(offsetPlane, xform)
            offsetSurface = PlaneSurfaceFactory.ToBrep(New PlaneSurface(offsetPlane, New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)), New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12))))
            pathCurve = CurveConverter2.ToNurbs(New Line(offsetPoint, MidpointCalculator.Add(offsetPoint, VectorScaler3.Multiply(IntTable.GetDouble(11), FrameVectorCalc.GetNormal(offsetPlane)))))
            ' offsetSolid is extruded one way only, along the offset plane's normal, with a length
            ' from table entry 11, and is cut from the bottom part.
            offsetSolid = FaceExtruder.Extrude(BrepFaceIndexer.GetItem(BrepFaceListReader.GetFaces(offsetSurface), IntTable.GetInt(0)), pathCurve, IntTable.GetInt(2) <> 0)

            ' When the joint-shift reading differs from the table value, the planes from this
            ' first pass are final and no clearance test is made.
            If Not (JointShiftReader.Read(lastCut) = IntTable.GetDouble(13)) Then
                Exit Do
            End If

            ' A horizontal probe line runs through the reference brep's bounding-box maximum and
            ' extends a table length either side in X. Where it meets the offset surface shows how
            ' far that surface sits beyond the reference part.
            Dim maxPoint As Point3d = BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(ReferenceBrepReader.Read(lastCut), IntTable.GetInt(2) <> 0))
            CurveSplitter4.Intersect(CurveConverter2.ToNurbs(New Line(New Point3d(PointXReader2.GetX(maxPoint) - IntTable.GetDouble(12), PointYReader2.GetY(maxPoint), CoordinateZ.GetZ(maxPoint)), New Point3d(PointXReader2.GetX(maxPoint) + IntTable.GetDouble(12), PointYReader2.GetY(maxPoint), CoordinateZ.GetZ(maxPoint)))), offsetSurface, IntTable.GetDouble(16), Nothing, intersectionPoints)

            ' The count is compared as unsigned integers; when there are not more hits than the
            ' table entry, the loop stops with the current planes.
            If Not (CUInt(intersectionPoints.Count()) > CUInt(IntTable.GetInt(0))) Then
                Exit Do
            End If

            ' gap is the X distance from the reference maximum to the first hit. With a required
            ' clearance of 2 and a gap of 0.5, shift becomes 1.5 and the next pass moves
            ' firstPoint further along X by 1.5 plus the fixed amount; the loop ends once the gap
            ' reaches the clearance.
            Dim gap As Double = PointXReader2.GetX(intersectionPoints(IntTable.GetInt(0))) - PointXReader2.GetX(maxPoint)
            If Not (gap < IntTable.GetDouble(58)) Then
                Exit Do
            End If
            shift = IntTable.GetDouble(58) - gap
        Loop

        ' jointCenter moves off offsetPoint along Y by the centre-offset reading, and the two ring
        ' centres sit half a spacing (spacing over the divisor) either side of it. For offsetPoint
        ' Y 10, offset 3 and spacing 8, the first branch gives jointCenter Y 7 with the first
        ' centre at 7 plus 8 over the divisor; the other branch gives 13 with the signs swapped.
        Dim jointCenter, firstCenter, secondCenter As Point3d
        If If(CurveAnalyzer.IsFlipped(lastCut), 1, 0) = IntTable.GetInt(0) Then
            jointCenter = New Point3d(PointXReader2.GetX(offsetPoint), PointYReader2.GetY(offsetPoint) - CenterOffsetReader.Read(lastCut), CoordinateZ.GetZ(offsetPoint))
            firstCenter = MidpointCalculator.Add(jointCenter, New Vector3d(IntTable.GetDouble(13), JointSpacingReader.Read(lastCut) / IntTable.GetDouble(1), IntTable.GetDouble(13)))
            secondCenter = MidpointCalculator.Add(jointCenter, New Vector3d(IntTable.GetDouble(13), -JointSpacingReader.Read(lastCut) / IntTable.GetDouble(1), IntTable.GetDouble(13)))
        Else
            jointCenter = New Point3d(PointXReader2.GetX(offsetPoint), PointYReader2.GetY(offsetPoint) + CenterOffsetReader.Read(lastCut), CoordinateZ.GetZ(offsetPoint))
            firstCenter = MidpointCalculator.Add(jointCenter, New Vector3d(IntTable.GetDouble(13), -JointSpacingReader.Read(lastCut) / IntTable.GetDouble(1), IntTable.GetDouble(13)))
            secondCenter = MidpointCalculator.Add(jointCenter, New Vector3d(IntTable.GetDouble(13), JointSpacingReader.Read(lastCut) / IntTable.GetDouble(1), IntTable.GetDouble(13)))
        End If

        ' The first ring's axis is world Z, reversed for a flipped cut. Three circles follow: a
        ' wider middle one (radius plus half width) between two plain-radius circles offset along
        ' Y by half the ring width.
        Dim firstAxis As Vector3d = UnitVectorProvider.GetUnitZ()
        If CurveAnalyzer.IsFlipped(lastCut) Then VectorNormalizer.Reverse(firstAxis)
        Dim firstMidPlane As New Plane(firstCenter, firstAxis)
        Dim firstMidCircle As New Circle(firstMidPlane, RingRadiusReader.Read(lastCut) + RingWidthReader.Read(lastCut) / IntTable.GetDouble(1))
        Dim firstUpperPlane As New Plane(New Point3d(PointXReader2.GetX(firstCenter), PointYReader2.GetY(firstCenter) + RingWidthReader.Read(lastCut) / IntTable.GetDouble(1), CoordinateZ.GetZ(firstCenter)), firstAxis)
        Dim firstUpperCircle As New Circle(firstUpperPlane, RingRadiusReader.Read(lastCut))
        Dim firstLowerPlane As New Plane(New Point3d(PointXReader2.GetX(firstCenter), PointYReader2.GetY(firstCenter) - RingWidthReader.Read(lastCut) / IntTable.GetDouble(1), CoordinateZ.GetZ(firstCenter)), firstAxis)
        Dim firstLowerCircle As New Circle(firstLowerPlane, RingRadiusReader.Read(lastCut))
        ' The array's upper bound and its three slots all come from table entries, so the loft's
        ' section order is lower, middle, upper only as long as those entries stay as they are.
        Dim firstCurves As Curve() = New Curve(IntTable.GetInt(1) - 1) {}
        firstCurves(IntTable.GetInt(0)) = CircleCurveConverter.ToNurbs(firstLowerCircle)
        firstCurves(IntTable.GetInt(2)) = CircleCurveConverter.ToNurbs(firstMidCircle)
        firstCurves(IntTable.GetInt(4)) = CircleCurveConverter.ToNurbs(firstUpperCircle)
        ' The loft takes its first result, with unset start and end points, a loft type from the
        ' table and a table flag; it is then capped so it can be shelled and used in Booleans.
        Dim firstLoft As Brep = LoftBuilder.Create(firstCurves, UnsetPointProvider.GetPoint(), UnsetPointProvider.GetPoint(), CType(IntTable.GetInt(1), LoftType), IntTable.GetInt(0) <> 0)(IntTable.GetInt(0))
        firstLoft = BrepCapper.Cap(firstLoft, IntTable.GetDouble(16))

        ' The second ring matches the first around secondCenter, but its axis reversal test uses
        ' the table form, not IsFlipped directly.
        Dim secondAxis As Vector3d = UnitVectorProvider.GetUnitZ()
        If If(CurveAnalyzer.IsFlipped(lastCut), 1, 0) = IntTable.GetInt(0) Then VectorNormalizer.Reverse(secondAxis)
        Dim secondMidPlane As New Plane(secondCenter, secondAxis)
        Dim secondMidCircle As New Circle(secondMidPlane, RingRadiusReader.Read(lastCut) + RingWidthReader.Read(lastCut) / IntTable.GetDouble(1))
        Dim secondUpperPlane As New Plane(New Point3d(PointXReader2.GetX(secondCenter), PointYReader2.GetY(secondCenter) + RingWidthReader.Read(lastCut) / IntTable.GetDouble(1), CoordinateZ.GetZ(secondCenter)), secondAxis)
        Dim secondUpperCircle As New Circle(secondUpperPlane, RingRadiusReader.Read(lastCut))
        Dim secondLowerPlane As New Plane(New Point3d(PointXReader2.GetX(secondCenter), PointYReader2.GetY(secondCenter) - RingWidthReader.Read(lastCut) / IntTable.GetDouble(1), CoordinateZ.GetZ(secondCenter)), secondAxis)
        Dim secondLowerCircle As New Circle(secondLowerPlane, RingRadiusReader.Read(lastCut))
        Dim secondCurves As Curve() = New Curve(IntTable.GetInt(1) - 1) {}
        secondCurves(IntTable.GetInt(0)) = CircleCurveConverter.ToNurbs(secondLowerCircle)
        secondCurves(IntTable.GetInt(2)) = CircleCurveConverter.ToNurbs(secondMidCircle)
        secondCurves(IntTable.GetInt(4)) = CircleCurveConverter.ToNurbs(secondUpperCircle)
        Dim secondLoft As Brep = LoftBuilder.Create(secondCurves, UnsetPointProvider.GetPoint(), UnsetPointProvider.GetPoint(), CType(IntTable.GetInt(1), LoftType), IntTable.GetInt(0) <> 0)(IntTable.GetInt(0))
        secondLoft = BrepCapper.Cap(secondLoft, IntTable.GetDouble(16))

        ' Each ring is shelled inward with the negated thickness first. If that shell's bounding
        ' box reaches further in X than the loft's, it is rebuilt with the positive thickness, so
        ' the chosen shell never extends past the loft in X.
        Dim firstShell As Brep = BrepShellOffsetter.Offset(doc, -ShellThicknessReader.Read(lastCut), firstLoft)
        If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(firstShell, IntTable.GetInt(2) <> 0))) > PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(firstLoft, IntTable.GetInt(2) <> 0))) Then firstShell = BrepShellOffsetter.Offset(doc, ShellThicknessReader.Read(lastCut), firstLoft)
        Dim secondShell As Brep = BrepShellOffsetter.Offset(doc, -ShellThicknessReader.Read(lastCut), secondLoft)
        If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(secondShell, IntTable.GetInt(2) <> 0))) > PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(secondLoft, IntTable.GetInt(2) <> 0))) Then secondShell = BrepShellOffsetter.Offset(doc, ShellThicknessReader.Read(lastCut), secondLoft)

        ' The cutting cylinder's radius comes from the shell's Z extent. For a height of 10 and a
        ' ring width of 2 it is 10 over the divisor minus 2 times table entry 14. The cylinder is
        ' then moved along Y and removed from both shells.
        Dim loftHeight As Double = CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(firstShell, IntTable.GetInt(2) <> 0))) - CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.Create(firstShell, IntTable.GetInt(2) <> 0)))
        Dim cutCircle As New Circle(New Plane(firstCenter, UnitVectorProvider.GetUnitZ()), loftHeight / IntTable.GetDouble(1) - RingWidthReader.Read(lastCut) * IntTable.GetDouble(14))
        Dim cutCylinder As Brep = CylinderBrepConverter.ToBrep(New Cylinder(cutCircle, IntTable.GetDouble(20)), IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0)
        SurfaceSetter.Translate(cutCylinder, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(65), IntTable.GetDouble(13)))
        firstShell = BrepDifferenceOperator.Subtract(doc, cutCylinder, firstShell)
        secondShell = BrepDifferenceOperator.Subtract(doc, cutCylinder, secondShell)

        ' The box is placed at jointCenter and turned about world Z by the base angle plus the
        ' cut's curve value. The same angle and boxOffset later place the pins, the clip and the
        ' slots, so changing one without the others misaligns them.
        Dim boxPlane As New Plane(jointCenter, NullVectorSource.GetVector())
        PlaneRotator2.Rotate(boxPlane, BaseAngleReader.Read(lastCut) + CurveLengthProvider.GetValue(lastCut), UnitVectorProvider.GetUnitZ(), jointCenter)
        Dim boxOffset As New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), -BoxDropReader.Read(lastCut))
        VectorMath.Rotate(boxOffset, BaseAngleReader.Read(lastCut) + CurveLengthProvider.GetValue(lastCut), UnitVectorProvider.GetUnitZ())
        PlaneTranslator.Translate(boxPlane, boxOffset)
        ' Box extents: X spans plus or minus (length over divisor plus margin), Y spans plus or
        ' minus width over divisor, and Z runs from minus height over divisor to plus height over
        ' divisor plus the extra height. With length 20 and margin 1, X spans plus or minus (20
        ' over divisor plus 1).
        Dim jointBox As Brep = BoxBrepConverter.ToBrep(New Box(boxPlane, New Interval(-(BoxLengthReader.Read(lastCut) / IntTable.GetDouble(1) + BoxMarginReader.Read(lastCut)), BoxLengthReader.Read(lastCut) / IntTable.GetDouble(1) + BoxMarginReader.Read(lastCut)), New Interval(-BoxWidthReader.Read(lastCut) / IntTable.GetDouble(1), BoxWidthReader.Read(lastCut) / IntTable.GetDouble(1)), New Interval(-BoxHeightReader.Read(lastCut) / IntTable.GetDouble(1), BoxHeightReader.Read(lastCut) / IntTable.GetDouble(1) + BoxExtraHeightReader.Read(lastCut))))
        ' Two edges, chosen by table indices into the box brep's edge list, are filleted with
        ' equal start and end radii; the first result of the fillet call replaces the box.
        Dim edgeIndices As Integer() = New Integer(IntTable.GetInt(4) - 1) {}
        edgeIndices(IntTable.GetInt(0)) = IntTable.GetInt(6)
        edgeIndices(IntTable.GetInt(2)) = IntTable.GetInt(14)
        Dim startRadii As Double() = New Double(IntTable.GetInt(4) - 1) {}
        startRadii(IntTable.GetInt(0)) = IntTable.GetDouble(23)
        startRadii(IntTable.GetInt(2)) = IntTable.GetDouble(23)
        Dim endRadii As Double() = New Double(IntTable.GetInt(4) - 1) {}
        endRadii(IntTable.GetInt(0)) = IntTable.GetDouble(23)
        endRadii(IntTable.GetInt(2)) = IntTable.GetDouble(23)
        jointBox = FilletBuilder.Create(jointBox, edgeIndices, startRadii, endRadii, CType(IntTable.GetInt(0), BlendType), CType(IntTable.GetInt(4), RailType), IntTable.GetDouble(16))(IntTable.GetInt(0))

        ' The pin sits at the box's negative-X end and is turned with the same joint angle about
        ' jointCenter.
        Dim pinCenter As New Point3d(PointXReader2.GetX(jointCenter) - BoxLengthReader.Read(lastCut) / IntTable.GetDouble(1), PointYReader2.GetY(jointCenter), CoordinateZ.GetZ(jointCenter))
        pinCenter = PointRotator.Rotate(pinCenter, jointCenter, UnitVectorProvider.GetUnitZ(), BaseAngleReader.Read(lastCut) + CurveLengthProvider.GetValue(lastCut))
        Dim pinCircle As New Circle(CurveOptionFactory.GetPlane(), pinCenter, PinDiameterReader.Read(lastCut) / IntTable.GetDouble(1))
        ' The hole circle is wider than the pin by a table amount, so the pin's hole in the shell
        ' has clearance.
        Dim pinHoleCircle As New Circle(CurveOptionFactory.GetPlane(), pinCenter, PinDiameterReader.Read(lastCut) / IntTable.GetDouble(1) + IntTable.GetDouble(3))
        Dim pinBrep As Brep = CylinderBrepConverter.ToBrep(New Cylinder(pinCircle, IntTable.GetDouble(12)), IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0)
        Dim pinHoleBrep As Brep = CylinderBrepConverter.ToBrep(New Cylinder(pinHoleCircle, IntTable.GetDouble(12)), IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0)
        ' Pin and hole get identical moves (a fixed Y shift, then boxOffset), which keeps the hole
        ' concentric with the pin.
        SurfaceSetter.Translate(pinBrep, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(72), IntTable.GetDouble(13)))
        SurfaceSetter.Translate(pinBrep, boxOffset)
        SurfaceSetter.Translate(pinHoleBrep, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(72), IntTable.GetDouble(13)))
        SurfaceSetter.Translate(pinHoleBrep, boxOffset)
        ' The copied pin is mirrored across a plane through jointCenter turned by the joint angle,
        ' giving a pin at the box's other end; it is cut from the top part, and the original pin
        ' from the bottom part.
        Dim mirroredPin As Brep = BrepDuplicator.Duplicate(pinBrep)
        Dim rotationPlane As New Plane(jointCenter, DefaultPlaneFactory.GetVector())
        PlaneRotator.Rotate(rotationPlane, BaseAngleReader.Read(lastCut) + CurveLengthProvider.GetValue(lastCut), UnitVectorProvider.GetUnitZ())
        xform = ShellHolder017.MirrorTransform(rotationPlane)
        BrepEditor.Transform(mirroredPin, xform)
        ' pinCenter receives only boxOffset, not the fixed Y shift given to the pin brep; the axis
        ' line is built from this point.
        xform = TransformFactory.Translation(boxOffset)
        pinCenter = PointTransformer.Apply(pinCenter, xform)
        ' The probe axis runs along Y through pinCenter, a table length each way.
        Dim pinAxisLine As New Line(New Point3d(PointXReader2.GetX(pinCenter), PointYReader2.GetY(pinCenter) - IntTable.GetDouble(12), CoordinateZ.GetZ(pinCenter)), New Point3d(PointXReader2.GetX(pinCenter), PointYReader2.GetY(pinCenter) + IntTable.GetDouble(12), CoordinateZ.GetZ(pinCenter)))

        ' The axis is intersected with the primary or secondary brep, chosen only by the flag
        ' test. The code reads the first two hits, so at least two are expected.
        If If(FlagSettingsReader.IsSet(SingletonHolder456.GetLastCut(SingletonHolder455.GetPlugin())), 1, 0) = IntTable.GetInt(0) Then
            CurveBrepIntersector.Intersect(CurveConverter2.ToNurbs(pinAxisLine), PrimaryBrepReader.Read(lastCut), IntTable.GetDouble(16), Nothing, intersectionPoints, Nothing)
        Else
            CurveBrepIntersector.Intersect(CurveConverter2.ToNurbs(pinAxisLine), SecondaryBrepReader.Read(lastCut), IntTable.GetDouble(16), Nothing, intersectionPoints, Nothing)
        End If

        Dim firstHitPoint As Point3d
        ' Of the first two hits, the one with the larger Y is kept when the flip test matches,
        ' otherwise the smaller; the same rule is repeated for the mirrored axis.
        If If(CurveAnalyzer.IsFlipped(lastCut), 1, 0) = IntTable.GetInt(0) Then
            If PointYReader2.GetY(intersectionPoints(IntTable.GetInt(0))) > PointYReader2.GetY(intersectionPoints(IntTable.GetInt(2))) Then
                firstHitPoint = intersectionPoints(IntTable.GetInt(0))
            Else
                firstHitPoint = intersectionPoints(IntTable.GetInt(2))
            End If
        Else
            If PointYReader2.GetY(intersectionPoints(IntTable.GetInt(0))) > PointYReader2.GetY(intersectionPoints(IntTable.GetInt(2))) Then
                firstHitPoint = intersectionPoints(IntTable.GetInt(2))
            Else
                firstHitPoint = intersectionPoints(IntTable.GetInt(0))
            End If
        End If
        ' A small sphere at the hit point; in clip mode this sphere is cut from the bottom part
        ' and the second one from the top part.
        Dim firstHitSphere As Brep = SphereBrepConverter.ToBrep(New Sphere(firstHitPoint, IntTable.GetDouble(73)))

        ' The mirror plane is rebuilt exactly as for the copied pin, so the mirrored axis passes
        ' through the second pin.
        rotationPlane = New Plane(jointCenter, DefaultPlaneFactory.GetVector())
        PlaneRotator.Rotate(rotationPlane, BaseAngleReader.Read(lastCut) + CurveLengthProvider.GetValue(lastCut), UnitVectorProvider.GetUnitZ())
        xform = ShellHolder017.MirrorTransform(rotationPlane)
        LineTransformer.Apply(pinAxisLine, xform)

        If If(FlagSettingsReader.IsSet(SingletonHolder456.GetLastCut(SingletonHolder455.GetPlugin())), 1, 0) = IntTable.GetInt(0) Then
            CurveBrepIntersector.Intersect(CurveConverter2.ToNurbs(pinAxisLine), PrimaryBrepReader.Read(lastCut), IntTable.GetDouble(16), Nothing, intersectionPoints, Nothing)
        Else
            CurveBrepIntersector.Intersect(CurveConverter2.ToNurbs(pinAxisLine), SecondaryBrepReader.Read(lastCut), IntTable.GetDouble(16), Nothing, intersectionPoints, Nothing)
        End If

        Dim secondHitPoint As Point3d
        If If(CurveAnalyzer.IsFlipped(lastCut), 1, 0) = IntTable.GetInt(0) Then
            If PointYReader2.GetY(intersectionPoints(IntTable.GetInt(0))) > PointYReader2.GetY(intersectionPoints(IntTable.GetInt(2))) Then
                secondHitPoint = intersectionPoints(IntTable.GetInt(0))
            Else
                secondHitPoint = intersectionPoints(IntTable.GetInt(2))
            End If
        Else
            If PointYReader2.GetY(intersectionPoints(IntTable.GetInt(0))) > PointYReader2.GetY(intersectionPoints(IntTable.GetInt(2))) Then
                secondHitPoint = intersectionPoints(IntTable.GetInt(2))
            Else
                secondHitPoint = intersectionPoints(IntTable.GetInt(0))
            End If
        End If
        Dim secondHitSphere As Brep = SphereBrepConverter.ToBrep(New Sphere(secondHitPoint, IntTable.GetDouble(73)))

        ' Outer and inner square patches on both planes, sized from two pairs of table entries;
        ' each pairing below crosses an offset-plane patch with a base-plane patch.
        Dim outerSurface As New PlaneSurface(offsetPlane, New Interval(IntTable.GetDouble(74), IntTable.GetDouble(75)), New Interval(IntTable.GetDouble(74), IntTable.GetDouble(75)))
        Dim innerSurface As New PlaneSurface(offsetPlane, New Interval(IntTable.GetDouble(76), IntTable.GetDouble(77)), New Interval(IntTable.GetDouble(76), IntTable.GetDouble(77)))
        Dim baseOuterSurface As New PlaneSurface(basePlane, New Interval(IntTable.GetDouble(74), IntTable.GetDouble(75)), New Interval(IntTable.GetDouble(74), IntTable.GetDouble(75)))
        Dim baseInnerSurface As New PlaneSurface(basePlane, New Interval(IntTable.GetDouble(76), IntTable.GetDouble(77)), New Interval(IntTable.GetDouble(76), IntTable.GetDouble(77)))

        ' Splitting keeps the piece with the smaller bounding-box maximum X; the code reads two
        ' pieces, so the patches must intersect.
        Dim firstPieces As Brep() = BrepSplitter.Split(BrepSelector2.ToBrep(outerSurface), BrepSelector2.ToBrep(baseInnerSurface), IntTable.GetDouble(16))
        Dim firstPiece As Brep
        If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(firstPieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(firstPieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0))) Then
            firstPiece = firstPieces(IntTable.GetInt(0))
        Else
            firstPiece = firstPieces(IntTable.GetInt(2))
        End If
        Dim secondPieces As Brep() = BrepSplitter.Split(BrepSelector2.ToBrep(baseOuterSurface), BrepSelector2.ToBrep(innerSurface), IntTable.GetDouble(16))
        Dim secondPiece As Brep
        If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(secondPieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(secondPieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0))) Then
            secondPiece = secondPieces(IntTable.GetInt(0))
        Else
            secondPiece = secondPieces(IntTable.GetInt(2))
        End If
        Dim piecesToJoin As Brep() = New Brep(IntTable.GetInt(4) - 1) {}
        piecesToJoin(IntTable.GetInt(0)) = firstPiece
        piecesToJoin(IntTable.GetInt(2)) = secondPiece
        ' The two kept pieces are joined into one open brep whose intersection with each ring body
        ' gives the section curve below.
        Dim joinedPieces As Brep = BrepJoiner.Join(piecesToJoin, IntTable.GetDouble(16))(IntTable.GetInt(0))

        ' Two passes over the table-driven index range. The first uses the shelled ring and yields
        ' jointShellA and its copy; the second uses the solid loft and yields jointSolidB and its
        ' copy. Both pairs are used further on.
        For index As Integer = IntTable.GetInt(0) To IntTable.GetInt(2) Step IntTable.GetInt(2)
            Dim baseShell As Brep
            If index = IntTable.GetInt(0) Then
                baseShell = firstShell
            Else
                baseShell = firstLoft
            End If
            ' The intersection curves are joined and the first joined curve is taken as the ring's
            ' section.
            BrepIntersector.Intersect(joinedPieces, baseShell, IntTable.GetDouble(16), intersectionCurves, Nothing)
            Dim sectionCurve As Curve = CurveArrayJoiner.Join(intersectionCurves)(IntTable.GetInt(0))
            ' The side direction is turned by the cut's curve value only, without the base angle
            ' used for the box.
            Dim sideVector As Vector3d = DefaultPlaneFactory.GetVector()
            VectorMath.Rotate(sideVector, CurveLengthProvider.GetValue(lastCut), UnitVectorProvider.GetUnitZ())
            Dim sideOffset As Vector3d
            ' The side plane's distance from the pin centre is one table length on the shell pass
            ' and another on the solid pass.
            If index = IntTable.GetInt(0) Then
                sideOffset = VectorScaler3.Multiply(IntTable.GetDouble(78), sideVector)
            Else
                sideOffset = VectorScaler3.Multiply(IntTable.GetDouble(79), sideVector)
            End If
            Dim sidePlane As New Plane(MidpointCalculator.Add(pinCenter, sideOffset), sideVector)
            Dim sideSurface As Brep = PlaneSurfaceFactory.ToBrep(New PlaneSurface(sidePlane, New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)), New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12))))
            ' The section is swept along the side offset scaled by a table length; the side plane
            ' then trims it.
            Dim sectionExtrusion As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(sectionCurve, VectorScaler3.Multiply(IntTable.GetDouble(12), sideOffset)))
            ' Of the split extrusion, the part with the larger maximum X is kept.
            Dim parts As Brep() = BrepSplitter.Split(sectionExtrusion, sideSurface, IntTable.GetDouble(16))
            Dim extrusionPart As Brep
            If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(parts(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0))) > PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(parts(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0))) Then
                extrusionPart = parts(IntTable.GetInt(0))
            Else
                extrusionPart = parts(IntTable.GetInt(2))
            End If
            ' The joined pieces are split along the section curve and the lower part by maximum Z
            ' becomes the cap; the side patch is split by the extrusion and its lower part is kept
            ' too.
            Dim splitCurves As Curve() = New Curve(IntTable.GetInt(2) - 1) {}
            splitCurves(IntTable.GetInt(0)) = sectionCurve
            parts = BrepCurveSplitter.Split(joinedPieces, splitCurves, IntTable.GetDouble(16))
            Dim capPart As Brep
            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(parts(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0))) < CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(parts(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0))) Then
                capPart = parts(IntTable.GetInt(0))
            Else
                capPart = parts(IntTable.GetInt(2))
            End If
            parts = BrepSplitter.Split(sideSurface, sectionExtrusion, IntTable.GetDouble(16))
            Dim sidePart As Brep
            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(parts(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0))) < CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(parts(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0))) Then
                sidePart = parts(IntTable.GetInt(0))
            Else
                sidePart = parts(IntTable.GetInt(2))
            End If
            ' Side, cap and extrusion are joined into a closed piece, and the piece is united with
            ' the ring body to make the joint part.
            Dim joinParts As Brep() = New Brep(IntTable.GetInt(1) - 1) {}
            joinParts(IntTable.GetInt(0)) = sidePart
            joinParts(IntTable.GetInt(2)) = capPart
            joinParts(IntTable.GetInt(4)) = extrusionPart
            Dim closedPart As Brep = BrepJoiner.Join(joinParts, IntTable.GetDouble(16))(IntTable.GetInt(0))
            Dim jointPart As Brep = BrepUnionOperator.Union(doc, baseShell, closedPart)
            Dim jointCopy As Brep = BrepDuplicator.Duplicate(jointPart)
            ' The copy is moved along Y by the full spacing reading, negative unless the cut is
            ' flipped, so the second joint part sits beside the first.
            Dim copyOffset As New Vector3d(IntTable.GetDouble(13), -JointSpacingReader.Read(lastCut), IntTable.GetDouble(13))
            If CurveAnalyzer.IsFlipped(lastCut) Then VectorNormalizer.Reverse(copyOffset)
            SurfaceSetter.Translate(jointCopy, copyOffset)
            If index = IntTable.GetInt(0) Then
                jointShellA = jointPart
                jointShellACopy = jointCopy
                ' Only the shell pair gets pin holes; the solid pair is kept unchanged to be cut
                ' from the top and bottom parts.
                jointShellA = BrepDifferenceHelper.Subtract(doc, jointShellA, pinHoleBrep, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
                jointShellACopy = BrepDifferenceHelper.Subtract(doc, jointShellACopy, pinHoleBrep, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
            Else
                jointSolidB = jointPart
                jointSolidBCopy = jointCopy
            End If
        Next

        ' The marker is a thin cylinder placed at the middle of the line from the cut owner's
        ' anchor point to the marker point. It is lifted by a vector turned with the cut's curve
        ' value, then shifted along Y, and is cut only from the bottom part.
        If HasMarkerReader.Read(lastCut) Then
            Dim markerCurve As NurbsCurve = CurveConverter2.ToNurbs(New Line(AnchorPointReader.GetPoint(CurveOwnerLookup.GetOwner(lastCut)), MarkerPointReader.Read(lastCut)))
            Dim markerMiddle As Point3d = CurveParameterPoint.PointAtLength(markerCurve, CurveLengthCalculator.GetLength(markerCurve) / IntTable.GetDouble(1))
            Dim markerOffset As New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(80))
            VectorMath.Rotate(markerOffset, CurveLengthProvider.GetValue(lastCut), UnitVectorProvider.GetUnitZ())
            Dim markerCenter As Point3d = MidpointCalculator.Add(markerMiddle, markerOffset)
            Dim markerCircle As New Circle(CurveOptionFactory.GetPlane(), markerCenter, IntTable.GetDouble(81))
            markerBrep = CylinderBrepConverter.ToBrep(New Cylinder(markerCircle, IntTable.GetDouble(0)), IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0)
            SurfaceSetter.Translate(markerBrep, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(82), IntTable.GetDouble(13)))
        End If

        ' Clip mode holds when the clip-mode reading equals the table value; the same test
        ' controls the hit spheres, the clip's addition and its layout.
        If ClipModeReader.Read(lastCut) = IntTable.GetDouble(13) Then
            Dim clipCenter As New Point3d(PointXReader2.GetX(jointCenter) + ClipOffsetReader.Read(lastCut) / IntTable.GetDouble(1), PointYReader2.GetY(jointCenter), CoordinateZ.GetZ(jointCenter))
            ' The clip depth is the box width less the shell thickness times the divisor entry; it
            ' sets the peg lengths, the clip extrusion and the cut-box positions.
            Dim clipDepth As Double = BoxWidthReader.Read(lastCut) - ShellThicknessReader.Read(lastCut) * IntTable.GetDouble(1)
            ' The draft angle is used as the taper of the pegs and, through
            ' SingletonHolder520.Evaluate, to widen the cut boxes in proportion to the clip depth.
            Dim draftAngle As Double = IntTable.GetDouble(14)
            ' Left and right bases lie at the clip centre minus and plus half the box length, the
            ' right one pulled back by the clip offset. Their start points move along Y by the
            ' direction sign times clipDepth over the divisor.
            Dim leftBase As New Point3d(PointXReader2.GetX(clipCenter) - BoxLengthReader.Read(lastCut) / IntTable.GetDouble(1), PointYReader2.GetY(clipCenter), CoordinateZ.GetZ(clipCenter))
            Dim leftStart As New Point3d(PointXReader2.GetX(leftBase), PointYReader2.GetY(leftBase) - direction * clipDepth / IntTable.GetDouble(1), CoordinateZ.GetZ(leftBase))
            Dim rightBase As New Point3d(PointXReader2.GetX(clipCenter) + BoxLengthReader.Read(lastCut) / IntTable.GetDouble(1) - ClipOffsetReader.Read(lastCut), PointYReader2.GetY(clipCenter), CoordinateZ.GetZ(clipCenter))
            Dim rightStart As New Point3d(PointXReader2.GetX(rightBase), PointYReader2.GetY(rightBase) - direction * clipDepth / IntTable.GetDouble(1), CoordinateZ.GetZ(rightBase))
            Dim leftCircle As New Circle(New Plane(leftStart, New Vector3d(IntTable.GetDouble(13), IntTable.GetInt(0) - direction, IntTable.GetDouble(13))), ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) + IntTable.GetDouble(83))
            Dim rightCircle As New Circle(New Plane(rightStart, New Vector3d(IntTable.GetDouble(13), IntTable.GetInt(0) - direction, IntTable.GetDouble(13))), ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) + IntTable.GetDouble(83))
            ' One tapered peg is built from the right circle along Y (sign from direction) and
            ' capped. The left peg is a copy moved by the difference between the two bases, so
            ' both pegs share the same shape.
            Dim rightPeg As Brep = TaperedExtruder.Create(CircleCurveConverter.ToNurbs(rightCircle), clipDepth, New Vector3d(IntTable.GetDouble(13), direction, IntTable.GetDouble(13)), leftStart, draftAngle, CType(IntTable.GetInt(0), ExtrudeCornerType), IntTable.GetDouble(16), IntTable.GetDouble(16))(IntTable.GetInt(0))
            rightPeg = BrepCapper.Cap(rightPeg, IntTable.GetDouble(16))
            Dim leftPeg As Brep = BrepDuplicator.Duplicate(rightPeg)
            BrepTranslator.Translate(leftPeg, PointXReader2.GetX(leftBase) - PointXReader2.GetX(rightBase), PointYReader2.GetY(leftBase) - PointYReader2.GetY(rightBase), CoordinateZ.GetZ(leftBase) - CoordinateZ.GetZ(rightBase))

            ' The clip profile is an ellipse about jointCenter whose X semi-axis reaches half the
            ' clip length plus half the clip width and whose Z semi-axis is half the clip height.
            ' It is extruded along Y by clipDepth and then moved back by clipDepth over the
            ' divisor.
            Dim clipCurve As NurbsCurve = EllipseCurveConverter.ToNurbs(New Ellipse(jointCenter, New Point3d(PointXReader2.GetX(jointCenter) + ClipLengthReader.Read(lastCut) / IntTable.GetDouble(1) + ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1), PointYReader2.GetY(jointCenter), CoordinateZ.GetZ(jointCenter)), New Point3d(PointXReader2.GetX(jointCenter), PointYReader2.GetY(jointCenter), CoordinateZ.GetZ(jointCenter) + ClipHeightReader.Read(lastCut) / IntTable.GetDouble(1))))
            Dim clipSurface As Surface = SurfaceExtruder.Extrude(clipCurve, New Vector3d(IntTable.GetDouble(13), clipDepth, IntTable.GetDouble(13)))
            SurfaceSetter.Translate(clipSurface, New Vector3d(IntTable.GetDouble(13), -clipDepth / IntTable.GetDouble(1), IntTable.GetDouble(13)))
            Dim clipSolid As Brep = BrepCapper.Cap(BrepSelector2.ToBrep(clipSurface), IntTable.GetDouble(16))
            ' The clip body is the open extrusion thickened by the clip thickness; the capped
            ' extrusion is used only to cut the two end pieces.
            clipBrep = BrepShellOffsetter2.Offset(doc, ClipThicknessReader.Read(lastCut), BrepSelector2.ToBrep(clipSurface))
            ' Each end piece is the capped extrusion trimmed by a box at one base point, and the
            ' first trim result is used.
            Dim leftTrim As Brep = BrepTrimmer.Trim(clipSolid, BoxBrepConverter.ToBrep(New Box(New Plane(leftBase, NullVectorSource.GetVector()), New Interval(IntTable.GetDouble(51), ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) + IntTable.GetDouble(84)), New Interval(-clipDepth / IntTable.GetDouble(1), clipDepth / IntTable.GetDouble(1)), New Interval(IntTable.GetDouble(51), IntTable.GetDouble(0)))), IntTable.GetDouble(16))(IntTable.GetInt(0))
            Dim rightTrim As Brep = BrepTrimmer.Trim(clipSolid, BoxBrepConverter.ToBrep(New Box(New Plane(rightBase, NullVectorSource.GetVector()), New Interval(-ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) - IntTable.GetDouble(84), IntTable.GetDouble(0)), New Interval(-clipDepth / IntTable.GetDouble(1), clipDepth / IntTable.GetDouble(1)), New Interval(IntTable.GetDouble(51), IntTable.GetDouble(0)))), IntTable.GetDouble(16))(IntTable.GetInt(0))
            Dim clipParts As Brep() = New Brep(IntTable.GetInt(1) - 1) {}
            clipParts(IntTable.GetInt(0)) = clipBrep
            clipParts(IntTable.GetInt(2)) = leftTrim
            clipParts(IntTable.GetInt(4)) = rightTrim
            ' Shell and end pieces are joined, then both pegs are subtracted; each step keeps the
            ' first result.
            clipBrep = BrepJoiner2.Join(clipParts, IntTable.GetDouble(16))(IntTable.GetInt(0))
            clipBrep = BrepSubtractor.Subtract(clipBrep, rightPeg, IntTable.GetDouble(16))(IntTable.GetInt(0))
            clipBrep = BrepSubtractor.Subtract(clipBrep, leftPeg, IntTable.GetDouble(16))(IntTable.GetInt(0))

            Dim leftCut As New Brep()
            Dim rightCut As New Brep()
            ' Both branches place the cut boxes at the start points moved along Y by clipDepth
            ' minus a table amount, times direction. Their X widths grow with clipDepth through
            ' the draft term; the branches differ only in the boxes' Y interval.
            If If(CurveAnalyzer.IsFlipped(lastCut), 1, 0) = IntTable.GetInt(0) Then
                Dim rightCutCenter As New Point3d(PointXReader2.GetX(rightStart), PointYReader2.GetY(rightStart) + clipDepth * direction - IntTable.GetInt(4) * direction, CoordinateZ.GetZ(rightStart))
                rightCut = BoxBrepConverter.ToBrep(New Box(New Plane(rightCutCenter, NullVectorSource.GetVector()), New Interval(-ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) + IntTable.GetDouble(28) - clipDepth * SingletonHolder520.Evaluate(draftAngle), ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) - IntTable.GetDouble(8) + clipDepth * SingletonHolder520.Evaluate(draftAngle)), New Interval(IntTable.GetDouble(13), IntTable.GetDouble(0)), New Interval(IntTable.GetDouble(51), IntTable.GetDouble(13))))
                Dim leftCutCenter As New Point3d(PointXReader2.GetX(leftStart), PointYReader2.GetY(leftStart) + clipDepth * direction - IntTable.GetInt(4) * direction, CoordinateZ.GetZ(leftStart))
                leftCut = BoxBrepConverter.ToBrep(New Box(New Plane(leftCutCenter, NullVectorSource.GetVector()), New Interval(-ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) + IntTable.GetDouble(28) - clipDepth * SingletonHolder520.Evaluate(draftAngle), ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) - IntTable.GetDouble(8) + clipDepth * SingletonHolder520.Evaluate(draftAngle)), New Interval(IntTable.GetDouble(13), IntTable.GetDouble(0)), New Interval(IntTable.GetDouble(51), IntTable.GetDouble(13))))
                BrepRotator.Rotate(rightCut, IntTable.GetDouble(85), UnitVectorProvider.GetUnitZ(), rightStart)
                BrepRotator.Rotate(leftCut, IntTable.GetDouble(86), UnitVectorProvider.GetUnitZ(), leftStart)
            Else
                Dim rightCutCenter As New Point3d(PointXReader2.GetX(rightStart), PointYReader2.GetY(rightStart) + clipDepth * direction - IntTable.GetInt(4) * direction, CoordinateZ.GetZ(rightStart))
                rightCut = BoxBrepConverter.ToBrep(New Box(New Plane(rightCutCenter, NullVectorSource.GetVector()), New Interval(-ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) + IntTable.GetDouble(28) - clipDepth * SingletonHolder520.Evaluate(draftAngle), ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) - IntTable.GetDouble(8) + clipDepth * SingletonHolder520.Evaluate(draftAngle)), New Interval(IntTable.GetDouble(51), IntTable.GetDouble(13)), New Interval(IntTable.GetDouble(51), IntTable.GetDouble(13))))
                Dim leftCutCenter As New Point3d(PointXReader2.GetX(leftStart), PointYReader2.GetY(leftStart) + clipDepth * direction - IntTable.GetInt(4) * direction, CoordinateZ.GetZ(leftStart))
                leftCut = BoxBrepConverter.ToBrep(New Box(New Plane(leftCutCenter, NullVectorSource.GetVector()), New Interval(-ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) + IntTable.GetDouble(28) - clipDepth * SingletonHolder520.Evaluate(draftAngle), ClipWidthReader.Read(lastCut) / IntTable.GetDouble(1) - IntTable.GetDouble(8) + clipDepth * SingletonHolder520.Evaluate(draftAngle)), New Interval(IntTable.GetDouble(51), IntTable.GetDouble(13)), New Interval(IntTable.GetDouble(51), IntTable.GetDouble(13))))
                BrepRotator.Rotate(rightCut, IntTable.GetDouble(85), UnitVectorProvider.GetUnitZ(), rightStart)
                BrepRotator.Rotate(leftCut, IntTable.GetDouble(86), UnitVectorProvider.GetUnitZ(), leftStart)
            End If
            clipBrep = BrepSubtractor.Subtract(clipBrep, rightCut, IntTable.GetDouble(16))(IntTable.GetInt(0))
            clipBrep = BrepSubtractor.Subtract(clipBrep, leftCut, IntTable.GetDouble(16))(IntTable.GetInt(0))
            ' The finished clip receives the same rotation about jointCenter and the same
            ' boxOffset as the box and pins.
            BrepRotator.Rotate(clipBrep, BaseAngleReader.Read(lastCut) + CurveLengthProvider.GetValue(lastCut), UnitVectorProvider.GetUnitZ(), jointCenter)
            SurfaceSetter.Translate(clipBrep, boxOffset)

            Dim slotCenter As New Point3d(jointCenter)
            Dim slotCircle As New Circle(New Plane(slotCenter, NullVectorSource.GetVector()), IntTable.GetDouble(87))
            Dim slotBrep As Brep = CylinderBrepConverter.ToBrep(New Cylinder(slotCircle, IntTable.GetDouble(51)), IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0)
            ' The slot cylinder is turned by the joint depth over a table divisor, then by the
            ' joint angle, and moved with boxOffset before it is cut from the clip.
            BrepRotator.Rotate(slotBrep, JointDepthReader.Read(lastCut) / IntTable.GetDouble(5), UnitVectorProvider.GetUnitZ(), slotCenter)
            BrepRotator.Rotate(slotBrep, BaseAngleReader.Read(lastCut) + CurveLengthProvider.GetValue(lastCut), UnitVectorProvider.GetUnitZ(), jointCenter)
            SurfaceSetter.Translate(slotBrep, boxOffset)
            clipBrep = BrepDifferenceHelper.Subtract(doc, clipBrep, slotBrep, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
            Dim mirroredSlot As Brep = BrepDuplicator.Duplicate(slotBrep)
            ' The second slot is mirrored across a plane through the slot centre built from
            ' DefaultPlaneFactory's vector, without the joint rotation used for the mirrored pin.
            xform = ShellHolder017.MirrorTransform(New Plane(slotCenter, DefaultPlaneFactory.GetVector()))
            BrepEditor.Transform(mirroredSlot, xform)
            clipBrep = BrepDifferenceHelper.Subtract(doc, clipBrep, mirroredSlot, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
        End If

        ' Cutters for the top part: the upper half-space solid, the solid joint pair, the copied
        ' pin and the box, plus the second hit sphere in clip mode.
        Dim brepList As List(Of Brep) = BrepListFactory.Create()
        BrepListAdder.Add(brepList, topSolid)
        BrepListAdder.Add(brepList, jointSolidB)
        BrepListAdder.Add(brepList, jointSolidBCopy)
        BrepListAdder.Add(brepList, mirroredPin)
        BrepListAdder.Add(brepList, jointBox)
        If ClipModeReader.Read(lastCut) = IntTable.GetDouble(13) Then BrepListAdder.Add(brepList, secondHitSphere)

        Dim topResult, bottomResult As Brep
        ' topResult is the chosen source brep minus every cutter in the list, using the same
        ' four-way mapping as the deleted object.
        If If(FlagSettingsReader.IsSet(SingletonHolder456.GetLastCut(SingletonHolder455.GetPlugin())), 1, 0) = IntTable.GetInt(0) Then
            If If(CurveClassifier.IsAlternate(lastCut), 1, 0) = IntTable.GetInt(0) Then
                topResult = BrepListDifference.Subtract(doc, PrimaryBrepReader.Read(lastCut), brepList, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
            Else
                topResult = BrepListDifference.Subtract(doc, AlternateBrepReader.Read(lastCut), brepList, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
            End If
        Else
            If If(CurveClassifier.IsAlternate(lastCut), 1, 0) = IntTable.GetInt(0) Then
                topResult = BrepListDifference.Subtract(doc, SecondaryBrepReader.Read(lastCut), brepList, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
            Else
                topResult = BrepListDifference.Subtract(doc, SecondaryAlternateBrepReader.Read(lastCut), brepList, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
            End If
        End If

        ' bottomResult starts from BrepDuplicator.Duplicate of the same chosen brep and is moved
        ' before its own subtraction.
        If If(FlagSettingsReader.IsSet(SingletonHolder456.GetLastCut(SingletonHolder455.GetPlugin())), 1, 0) = IntTable.GetInt(0) Then
            If If(CurveClassifier.IsAlternate(lastCut), 1, 0) = IntTable.GetInt(0) Then
                bottomResult = BrepDuplicator.Duplicate(PrimaryBrepReader.Read(lastCut))
            Else
                bottomResult = BrepDuplicator.Duplicate(AlternateBrepReader.Read(lastCut))
            End If
        Else
            If If(CurveClassifier.IsAlternate(lastCut), 1, 0) = IntTable.GetInt(0) Then
                bottomResult = BrepDuplicator.Duplicate(SecondaryBrepReader.Read(lastCut))
            Else
                bottomResult = BrepDuplicator.Duplicate(SecondaryAlternateBrepReader.Read(lastCut))
            End If
        End If

        ' The bottom part is pushed along the reversed base normal by the layout-offset reading,
        ' and the marker is moved by the same amount so it still lines up with that part.
        SurfaceSetter.Translate(bottomResult, VectorScaler3.Multiply(LayoutOffsetReader.Read(lastCut), VectorUnitizer.Invert(NormalCalc.GetNormal(basePlane))))
        If markerBrep IsNot Nothing Then SurfaceSetter.Translate(markerBrep, VectorScaler3.Multiply(LayoutOffsetReader.Read(lastCut), VectorUnitizer.Invert(NormalCalc.GetNormal(basePlane))))

        ' Cutters for the bottom part: the offset and lower half-space solids, the solid joint
        ' pair, the original pin, the box, the marker if built, and the first hit sphere in clip
        ' mode.
        brepList = BrepListFactory.Create()
        BrepListAdder.Add(brepList, offsetSolid)
        BrepListAdder.Add(brepList, bottomSolid)
        BrepListAdder.Add(brepList, jointSolidB)
        BrepListAdder.Add(brepList, jointSolidBCopy)
        BrepListAdder.Add(brepList, pinBrep)
        BrepListAdder.Add(brepList, jointBox)
        If markerBrep IsNot Nothing Then BrepListAdder.Add(brepList, markerBrep)
        If ClipModeReader.Read(lastCut) = IntTable.GetDouble(13) Then BrepListAdder.Add(brepList, firstHitSphere)
        bottomResult = BrepListDifference.Subtract(doc, bottomResult, brepList, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)

        Dim attributes As New ObjectAttributes()
        attributes = DirectCast(AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetPlugin())), ObjectAttributes)
        ' The shell pair, the two results and, in clip mode, the clip are added in place with
        ' attributes from the settings.
        MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), jointShellA, attributes)
        MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), jointShellACopy, attributes)
        MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), bottomResult, attributes)
        MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), topResult, attributes)
        If ClipModeReader.Read(lastCut) = IntTable.GetDouble(13) Then MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), clipBrep, attributes)

        If LayoutEnabledReader.Read(lastCut) Then
            ' Layout: the top part is mapped from a plane at the base origin with reversed normal
            ' onto world XY, then moved by fixed table offsets so that it lies flat beside the
            ' model.
            xform = PlaneToPlaneFactory.Create(New Plane(PointFactory2.GetOrigin(basePlane), VectorUnitizer.Invert(FrameVectorCalc.GetNormal(basePlane))), PlaneFactory2.GetWorldXY())
            BrepEditor.Transform(topResult, xform)
            SurfaceSetter.Translate(topResult, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(88), IntTable.GetDouble(13)))
            SurfaceSetter.Translate(topResult, New Vector3d(IntTable.GetDouble(89), IntTable.GetDouble(13), IntTable.GetDouble(13)))
            ' The bottom part is laid flat from the offset plane, moved, then scaled by a table
            ' factor about its own bounding-box centre.
            xform = PlaneToPlaneFactory.Create(offsetPlane, PlaneFactory2.GetWorldXY())
            BrepEditor.Transform(bottomResult, xform)
            SurfaceSetter.Translate(bottomResult, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(80), IntTable.GetDouble(13)))
            SurfaceSetter.Translate(bottomResult, New Vector3d(IntTable.GetDouble(90), IntTable.GetDouble(13), IntTable.GetDouble(13)))
            xform = ScaleFactory.Create(IntTable.GetDouble(48), MidpointFactory.Between(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(bottomResult, IntTable.GetInt(2) <> 0)), BoundingBoxMin.GetMin(BoundingBoxFactory.Create(bottomResult, IntTable.GetInt(2) <> 0))))
            BrepEditor.Transform(bottomResult, xform)
            ' The shell is moved so its bounding-box minimum lands on the world origin and is then
            ' shifted along X; the copy is rebuilt from it and shifted along Y.
            xform = PlaneToPlaneFactory.Create(New Plane(BoundingBoxMin.GetMin(BoundingBoxFactory.Create(jointShellA, IntTable.GetInt(2) <> 0)), UnitVectorProvider.GetUnitZ()), PlaneFactory2.GetWorldXY())
            BrepEditor.Transform(jointShellA, xform)
            SurfaceSetter.Translate(jointShellA, New Vector3d(IntTable.GetDouble(82), IntTable.GetDouble(13), IntTable.GetDouble(13)))
            jointShellACopy = BrepDuplicator.Duplicate(jointShellA)
            SurfaceSetter.Translate(jointShellACopy, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(61), IntTable.GetDouble(13)))

            If ClipModeReader.Read(lastCut) = IntTable.GetDouble(13) Then
                ' The clip is laid flat the same way and, for a flipped cut, mirrored across a
                ' plane through its bounding-box centre.
                xform = PlaneToPlaneFactory.Create(New Plane(BoundingBoxMin.GetMin(BoundingBoxFactory.Create(clipBrep, IntTable.GetInt(2) <> 0)), UnitVectorProvider.GetUnitZ()), PlaneFactory2.GetWorldXY())
                BrepEditor.Transform(clipBrep, xform)
                SurfaceSetter.Translate(clipBrep, New Vector3d(IntTable.GetDouble(91), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                SurfaceSetter.Translate(clipBrep, New Vector3d(IntTable.GetDouble(82), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                If CurveAnalyzer.IsFlipped(lastCut) Then
                    Dim clipMiddle As Point3d = MidpointFactory.Between(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.Create(clipBrep, IntTable.GetInt(2) <> 0)), BoundingBoxMin.GetMin(BoundingBoxFactory.Create(clipBrep, IntTable.GetInt(2) <> 0)))
                    xform = ShellHolder017.MirrorTransform(New Plane(clipMiddle, NullVectorSource.GetVector()))
                    BrepEditor.Transform(clipBrep, xform)
                End If
            End If

            attributes = DirectCast(AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetPlugin())), ObjectAttributes)
            ' Ids of the laid-out objects are kept so the optional mirror can act on the document
            ' objects.
            Dim shellAId As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), jointShellA, attributes)
            Dim shellACopyId As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), jointShellACopy, attributes)
            Dim bottomId As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), bottomResult, attributes)
            Dim topId As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), topResult, attributes)
            If ClipModeReader.Read(lastCut) = IntTable.GetDouble(13) Then clipId = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), clipBrep, attributes)

            ' When rotation is enabled, every laid-out object is mirrored in the document across
            ' the plane from CurveOptionFactory.GetPlane.
            If RotateEnabledReader.Read(lastCut) Then
                xform = ShellHolder017.MirrorTransform(CurveOptionFactory.GetPlane())
                ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), shellAId, xform, IntTable.GetInt(0) <> 0)
                ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), shellACopyId, xform, IntTable.GetInt(0) <> 0)
                ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), bottomId, xform, IntTable.GetInt(0) <> 0)
                ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), topId, xform, IntTable.GetInt(0) <> 0)
                If ClipModeReader.Read(lastCut) = IntTable.GetDouble(13) Then ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), clipId, xform, IntTable.GetInt(0) <> 0)
            End If
        End If

        SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
        ' The normal path returns the Result cast from IntTable entry 0.
        Return CType(IntTable.GetInt(0), Result)

' Reached only through the jump taken when the mode and cut-type tests both match.
EndofFunction:
        Return Result.Success

    End Function
End Class
End Namespace
