' Builds joint geometry for the active model as a Rhino command and adds the resulting parts to
' the document. RunCommand runs plug-in and document checks, may delete one stored object, then
' takes two points either from user picks on a temporary mesh or from the rail and outline curves.
' A sizing loop draws a profile in the r_Plane frame, lifts it onto jointPlane and, outside pick
' mode, resizes it against a target brep. The profile becomes tapered lofts and offset shells,
' which with hole, block and wedge cutters are subtracted from one of four model breps to give
' upper, lower and shell parts.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Commands
Imports Rhino.Geometry
Imports BrariRex.Element

Namespace BrariRex
    ''' <summary>
    ''' Rhino identifies a command by its Guid, so this value must stay unique within the plug-in
    ''' and unchanged between builds. CommandStyle ScriptRunner is the Rhino command style for
    ''' commands that run scripted commands while they execute.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("98ad51d5-5a74-485e-8225-d3b5802da38e")>
    <CommandStyle(Rhino.Commands.Style.ScriptRunner)>
    Public Class CreateRailGuideJoint
        Inherits Rhino.Commands.Command

        ''' <summary>
        ''' Holds the most recently constructed command object. It is Nothing until the constructor
        ''' has run once, and each further construction overwrites it.
        ''' </summary>
        Private Shared m_Instance As CreateRailGuideJoint

        ''' <summary>
        ''' Rhino creates command objects when the plug-in loads. Storing Me here lets Instance hand
        ''' that object to other code.
        ''' </summary>
        Public Sub New()
            m_Instance = Me
        End Sub

        ''' <summary>
        ''' Returns whatever m_Instance holds, so a caller before construction gets Nothing and
        ''' later callers get the latest instance.
        ''' </summary>
        Public Shared ReadOnly Property Instance() As CreateRailGuideJoint
            Get
                Return m_Instance
            End Get
        End Property

        ''' <summary>
        ''' Rhino registers the command under this English name. It comes from
        ''' StringTable.sus(31716), so the typed command name changes only with that table entry,
        ''' and it must not collide with another command's name.
        ''' </summary>
        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return StringTable.sus(31716)
            End Get
        End Property

        ''' <summary>
        ''' Runs the whole command in one pass: guard checks, point acquisition, the sizing loop,
        ''' solid and cutter construction, Boolean operations, and adding results to doc. It returns
        ''' Result.Success when the object-type guard declines, CType(IntTable.suw(1), Result) when
        ''' the first guard or the settings check stops it, and CType(IntTable.suw(0), Result) after
        ''' the results are added. No step here catches exceptions, so a failed geometry call
        ''' propagates out of RunCommand.
        ''' </summary>
        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
            ' These locals live at method scope because they are assigned inside the branches and
            ' loops below and read after them. innerOffset and outerOffset, for example, keep the
            ' values from the last pass of the side loop within the last pass of the sizing loop.
            Dim innerOffset As Double
            Dim outerOffset As Double
            Dim pointC As Point3d
            Dim startPoint As Point3d
            Dim endPoint As Point3d
            Dim axisHits As Point3d()
            Dim bottomPoint As Point3d
            Dim screwHits As Point3d()
            Dim screwBottom As Point3d
            Dim markerHole As Brep
            ' The simple curves come from the side = IntTable.suw(2) pass and the rounded curves
            ' from the side = IntTable.suw(0) pass. The half curves are assembled from them before
            ' openProfile and closedProfile are joined.
            Dim simpleOpen, simpleClosed, roundedOpen, roundedClosed, openHalfA, openHalfB, closedHalfA, closedHalfB As NurbsCurve
            Dim probeHits As Point3d()
            Dim overlapPoints As Point3d()
            Dim overlapCurves As Curve()
            ' CurveParameterFinder.ClosestPoint fills these ByRef, and they are then handed to
            ' CurveTrimmer.Trim, so their order decides which piece of the rail is kept.
            Dim railStartParam, railEndParam As Double
            Dim depthHits As Point3d()
            ' paramA and paramB are reused scratch parameters. Every fillet step overwrites them,
            ' first with the CreateFillet hints and then with the trim bounds, so no value
            ' survives from one step to the next.
            Dim paramA, paramB, paramC, paramD As Double
            ' Each UV pair receives the closest-point parameters on the patch face in one of the
            ' four shell branches near the end.
            Dim faceU1, faceV1, faceU2, faceV2, faceU3, faceV3, faceU4, faceV4 As Double

            ' Each If(x, 1, 0) = IntTable.suw(0) test turns a Boolean into 1 or 0 and compares it
            ' with a table entry, the pattern used for every flag in this method. When
            ' SingletonHolder471.tau declines for the plug-in, SingletonHolder472.taw runs and the
            ' command returns before touching the document.
            If If(SingletonHolder471.tau(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.suw(0) Then
                SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
                Return CType(IntTable.suw(1), Result)
            End If

            ' When PluginCheckAlt.trz declines, StateApplier.tsb is applied to the plug-in and doc
            ' with three flags built from table entries. The command still continues afterwards.
            If If(PluginCheckAlt.trz(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.suw(0) Then
                StateApplier.tsb(SingletonHolder455.GetPlugIn(), doc, IntTable.suw(2) <> 0, IntTable.suw(2) <> 0, IntTable.suw(0) <> 0)
            End If

            ' VB's And does not short-circuit, so SingletonHolder574.tis with
            ' StringTable.sus(31320) is evaluated even when the object-type test alone would
            ' decide the result. When both tests match, the command returns Result.Success without
            ' building anything.
            If If(ObjectTypeChecks.tiu(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) And SingletonHolder574.tis(SingletonHolder573.tiq(SingletonHolder455.GetPlugIn()), StringTable.sus(31320), IntTable.suw(0) <> 0) = IntTable.suw(0) Then
                Return Result.Success
            End If

            ' These two calls run before the settings check, so they act on the plug-in and its
            ' m_UserControl whether or not the command goes on.
            SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), IntTable.suw(0) <> 0)
            SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.suw(2) <> 0)

            ' When the document settings report the tbg condition, SingletonHolder478.tbi shows a
            ' message built from StringTable.sus(31151) and StringTable.sus(31201). The command
            ' then returns the same result as the first guard.
            If SingletonHolder477.tbg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) Then
                SingletonHolder478.tbi(StringTable.sus(31151), CType(IntTable.suw(0), MsgBoxStyle), StringTable.sus(31201))
                Return CType(IntTable.suw(1), Result)
            End If

            ' currentDocument is read once. Later tests re-read it through the same
            ' SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()) expression.
            Dim currentDocument As Last = SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())
            ' mainElement supplies the brep and curves used in place of the document readers in
            ' the branches where FlagSettingsReader.tkq is set.
            Dim mainElement As Insert = SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn())
            Dim unitTolerance As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())

            ' Pick mode means IsSurfaceRepresentable.why(currentDocument) is true. Outside pick
            ' mode, one object stored with currentDocument is deleted from doc. Treating a flag as
            ' clear when its 0/1 value equals IntTable.suw(0), the tkq/tje pair selects the id,
            ' and the same pairing picks the reader in every four-way branch below: both clear
            ' gives A, only tje set gives B, only tkq set gives C, and both set gives D.
            If If(IsSurfaceRepresentable.why(currentDocument), 1, 0) = IntTable.suw(0) Then
                If If(FlagSettingsReader.tkq(currentDocument), 1, 0) = IntTable.suw(0) Then
                    If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), ElementIdReaderA.uyz(currentDocument), IntTable.suw(2) <> 0)
                    Else
                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), ElementIdReaderB.wis(currentDocument), IntTable.suw(2) <> 0)
                    End If
                Else
                    If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), ElementIdReaderC.wiu(currentDocument), IntTable.suw(2) <> 0)
                    Else
                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), ElementIdReaderD.wiw(currentDocument), IntTable.suw(2) <> 0)
                    End If
                End If
            End If

            ' Every dimension comes from an IntTable.suz entry, and several variables share an
            ' entry. firstHeight, pinOffset, heightFactor and outerFactor all read suz(53), and
            ' pinRadius and innerFactor both read suz(81). Changing one of those entries therefore
            ' moves several parts of the joint at once.
            Dim firstRadius As Double = IntTable.suz(98)
            Dim firstHeight As Double = IntTable.suz(53)
            Dim secondRadius As Double = IntTable.suz(99)
            Dim secondHeight As Double = IntTable.suz(100)
            Dim holeRadius As Double = IntTable.suz(101)
            Dim pinRadius As Double = IntTable.suz(81)
            Dim pinOffset As Double = IntTable.suz(53)
            Dim pinHoleRadius As Double = IntTable.suz(104)
            Dim innerFactor As Double = IntTable.suz(81)
            Dim heightFactor As Double = IntTable.suz(53)
            Dim outerFactor As Double = IntTable.suz(53)
            Dim baseHeight As Double = IntTable.suz(105)
            Dim baseOffset As Double = IntTable.suz(24)
            Dim baseShift As Double = IntTable.suz(2)
            Dim minimumWidth As Double = IntTable.suz(59)
            Dim taperAngle As Double = IntTable.suz(30)
            Dim taperFactor As Double = IntTable.suz(106)

            ' geo scales the profile's X coordinates and vol its Y coordinates when the side loop
            ' places pointA to pointD. Both start from the same product of ScaleFactorReader.wqy
            ' and suz(107) and are replaced by the width limit in pick mode. They change
            ' independently only in the sizing loop, and their final values are printed at the
            ' end.
            Dim geo As Double = ScaleFactorReader.wqy(currentDocument) * IntTable.suz(107)
            Dim vol As Double = ScaleFactorReader.wqy(currentDocument) * IntTable.suz(107)

            ' Once overlapFound holds True, the next pass of the sizing loop rebuilds the profile
            ' at the reduced size and stops right after its intersection test. One shrink step is
            ' therefore applied and then kept.
            Dim overlapFound As Boolean = IntTable.suw(0) <> 0
            ' extrudeLength feeds the Z extent of the outlet and single-sided pin extrusions as
            ' CDbl(IntTable.suw(0) - extrudeLength - IntTable.suw(11)). That value is computed in
            ' integer arithmetic before the conversion.
            Dim extrudeLength As Integer = IntTable.suw(38)

            ' r_Plane is the fixed frame in which profiles, slot and pin geometry are drawn.
            ' Profile halves are moved by r_Plane's origin minus OriginProvider.tom(). toLocal,
            ' built from r_Plane and the lifted jointPlane, carries this geometry into the model,
            ' and toWorld, built from the same planes in the other order, brings model geometry
            ' back.
            Dim r_Plane As New Plane(New Point3d(IntTable.suz(13), IntTable.suz(13), IntTable.suz(0)), DefaultPlaneFactory.upf(), NullVectorSource.tjs())

            If IsSurfaceRepresentable.why(currentDocument) Then
                ' The new ObjectAttributes is replaced at once by the document-based attributes
                ' from AttributesFactory.ubf. The temporary mesh is added with those attributes.
                Dim meshAttributes As New ObjectAttributes()
                meshAttributes = CType(AttributesFactory.ubf(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), ObjectAttributes)
                Dim meshes As Mesh()
                If If(FlagSettingsReader.tkq(currentDocument), 1, 0) = IntTable.suw(0) Then
                    If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                        ' The brep chosen by tkq/tje is meshed and the pieces are appended into
                        ' one Mesh. That mesh is added to doc so ObjectPicker2.wig can be given
                        ' meshId, and it is deleted once both points are confirmed.
                        meshes = MeshFactory.wem(BrepReaderA.uwd(currentDocument))
                    Else
                        meshes = MeshFactory.wem(BrepReaderB.uzf(currentDocument))
                    End If
                Else
                    If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                        meshes = MeshFactory.wem(BrepReaderC.uzh(currentDocument))
                    Else
                        meshes = MeshFactory.wem(BrepReaderD.uzj(currentDocument))
                    End If
                End If
                Dim joinedMesh As New Mesh()
                MeshAppender.wie(joinedMesh, meshes)
                Dim meshId As Guid = MeshAdder.tyt(DocumentAccess2.GetObjects(doc), joinedMesh, meshAttributes)
                Dim markerAttributes As ObjectAttributes
                Dim startMarkerId As Guid
                Dim confirmed As Boolean
                ' The start pick repeats until confirmed, taken as 0 or 1, differs from
                ' IntTable.suw(0). Each rejected pass hands the marker id to
                ' ObjectAddOperator.Delete, the same call that handles the picking objects
                ' afterwards.
                Do
                    ' ObjectPicker2.wig writes the picked location into startPoint ByRef. A point
                    ' object with the color source and color set just below is added so the user
                    ' sees the pick before confirming. The same markerAttributes later serve the
                    ' end marker and the direction line.
                    ObjectPicker2.wig(doc, meshId, StringTable.sus(31229), IntTable.suw(0) <> 0, startPoint)
                    markerAttributes = New ObjectAttributes()
                    ColorSourceSetter.wii(markerAttributes, CType(IntTable.suw(2), ObjectColorSource))
                    ObjectColorSetter.wim(markerAttributes, ColorProvider.wik())
                    startMarkerId = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), startPoint, markerAttributes)
                    SingletonHolder572.tio(SingletonHolder531.tfk(doc))
                    confirmed = IntTable.suw(2) <> 0
                    ' confirmed is preset before PromptReader.vrk, so a prompt that returns
                    ' without changing it keeps that default. StringTable.sus(31198), sus(31024)
                    ' and sus(30977) are passed as the prompt texts.
                    PromptReader.vrk(StringTable.sus(31198), IntTable.suw(0) <> 0, StringTable.sus(31024), StringTable.sus(30977), confirmed)
                    If Not (If(confirmed, 1, 0) = IntTable.suw(0)) Then Exit Do
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), startMarkerId, IntTable.suw(2) <> 0)
                Loop
                Dim endMarkerId As Guid
                Dim directionLine As Line
                Dim lineId As Guid
                Do
                    ' The end pick follows the start pick's pattern, but the start marker stays
                    ' visible. A line from endPoint to startPoint, extended by IntTable.suz(38) at
                    ' both ends, shows the direction later used as the joint plane's Y axis. A
                    ' rejected pass deletes both the end marker and this line.
                    ObjectPicker2.wig(doc, meshId, StringTable.sus(30992), IntTable.suw(0) <> 0, endPoint)
                    endMarkerId = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), endPoint, markerAttributes)
                    directionLine = New Line(endPoint, startPoint)
                    LineExtender.Extend(directionLine, IntTable.suz(38), IntTable.suz(38))
                    lineId = LineAdder.AddLine(DocumentAccess2.GetObjects(doc), directionLine, markerAttributes)
                    SingletonHolder572.tio(SingletonHolder531.tfk(doc))
                    confirmed = IntTable.suw(2) <> 0
                    PromptReader.vrk(StringTable.sus(31198), IntTable.suw(0) <> 0, StringTable.sus(31024), StringTable.sus(30977), confirmed)
                    If Not (If(confirmed, 1, 0) = IntTable.suw(0)) Then Exit Do
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), endMarkerId, IntTable.suw(2) <> 0)
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), lineId, IntTable.suw(2) <> 0)
                Loop
                ' Once both picks are confirmed, the line, both markers and the pick mesh go to
                ' ObjectAddOperator.Delete. Only startPoint and endPoint carry forward.
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), lineId, IntTable.suw(2) <> 0)
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), endMarkerId, IntTable.suw(2) <> 0)
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), startMarkerId, IntTable.suw(2) <> 0)
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), meshId, IntTable.suw(2) <> 0)
                ' In pick mode both scales are set to WidthLimitReader.wra, and the sizing loop
                ' leaves after its first pass. The joint is therefore built once at that size with
                ' no overlap search.
                geo = WidthLimitReader.wra(currentDocument)
                vol = geo
            End If

            ' attempt counts passes of the sizing loop and grows by IntTable.suw(2) each time. The
            ' loop continues while attempt is at most IntTable.suw(3), unless pick mode or a found
            ' overlap ends it sooner.
            Dim attempt As Integer = IntTable.suw(0)
            Dim surfaceOffset As Double
            Dim sideCount As Integer
            Dim jointPlane As Plane
            Dim normalVector As Vector3d
            Dim toWorld, toLocal As Transform
            Dim basePoint As Point3d
            Dim openProfile, closedProfile, profileCopy As NurbsCurve
            Dim pointA, pointB, pointD, pointE, pointF As Point3d
            ' Each pass rebuilds everything that depends on geo and vol: the start and end points,
            ' jointPlane, surfaceOffset, both profiles, the lift and the two transforms.
            ' jointPlane is constructed afresh inside the pass, so the lift added at its end never
            ' accumulates across passes. Outside pick mode the pass then tests the open profile
            ' against the target brep and resizes for the next pass.
            Do
                If If(IsSurfaceRepresentable.why(currentDocument), 1, 0) = IntTable.suw(0) Then
                    ' Outside pick mode the points are derived rather than picked. Both curves are
                    ' duplicated and passed through CurveDisposer.uvb before any start point is
                    ' read, so the parameters below use the curves as uvb leaves them.
                    Dim outlineCurve As NurbsCurve = CType(CurveConverter3.Duplicate(OutlineCurveReader.Invoke(currentDocument)), NurbsCurve)
                    CurveDisposer.uvb(outlineCurve)
                    Dim railCurve As NurbsCurve = CType(CurveConverter3.Duplicate(RailCurveReader.wia(currentDocument)), NurbsCurve)
                    CurveDisposer.uvb(railCurve)
                    ' railStartParam is the rail parameter of the rail's own PointReader.GetStartPoint
                    ' point, and railEndParam that of the outline's point. The rail piece between
                    ' them is what gets measured.
                    CurveParameterFinder.ClosestPoint(railCurve, PointReader.GetStartPoint(railCurve), railStartParam)
                    CurveParameterFinder.ClosestPoint(railCurve, PointReader.GetStartPoint(outlineCurve), railEndParam)
                    Dim railSegment As Curve = CurveTrimmer.Trim(railCurve, railStartParam, railEndParam)
                    ' railLength is measured from the rail's start: the trimmed rail piece plus
                    ' the fraction wrc/suz(0) of the outline length. For a rail piece of 120, an
                    ' outline of 40 and that fraction equal to 0.25, startPoint lies 130 along the
                    ' rail. CurveParameterPoint.ubd is handed this length, as every ubd call here
                    ' is handed a length along its curve.
                    Dim railLength As Double = CurveLengthCalculator.GetLength(railSegment) + CurveLengthCalculator.GetLength(outlineCurve) * PositionRatioReader.wrc(currentDocument) / IntTable.suz(0)
                    startPoint = CurveParameterPoint.ubd(railCurve, railLength)
                    Dim sectionPlane As Plane = ElementPlaneReader.ueb(currentDocument)
                    ' The translation vector is startPoint minus the end of the guide curve. A
                    ' plane that passed through that end now passes through startPoint, with its
                    ' orientation unchanged.
                    PlaneTranslator.Translate(sectionPlane, CurveFactory2.Subtract(startPoint, AnchorPointReader.GetEndPoint(GuideCurveReader.wre(currentDocument))))
                    ' Only the events at IntTable.suw(0) and IntTable.suw(2) are read, so the
                    ' section curves must cut the plane at least twice. Of those two points, the
                    ' one with the larger Y becomes highPoint.
                    Dim intersections As Rhino.Geometry.Intersect.CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.usd(currentDocument), sectionPlane, IntTable.suz(10))
                    Dim highPoint, lowPoint As Point3d
                    If PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(intersections, IntTable.suw(0)))) > PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(intersections, IntTable.suw(2)))) Then
                        highPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(intersections, IntTable.suw(0)))
                        lowPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(intersections, IntTable.suw(2)))
                    Else
                        highPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(intersections, IntTable.suw(2)))
                        lowPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(intersections, IntTable.suw(0)))
                    End If
                    ' endPoint lies on the straight section from highPoint to lowPoint at the
                    ' fraction wrg/suz(0) of its length, measured from highPoint. With a section
                    ' 30 long and that fraction equal to 0.4, endPoint is 12 from highPoint.
                    Dim sectionLine As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(highPoint, lowPoint))
                    endPoint = CurveParameterPoint.ubd(sectionLine, CurveLengthCalculator.GetLength(sectionLine) * SecondRatioReader.wrg(currentDocument) / IntTable.suz(0))
                End If

                If If(IsSurfaceRepresentable.why(currentDocument), 1, 0) = IntTable.suw(0) Then
                    Dim elementPlane As Plane = ElementPlaneReader.ueb(currentDocument)
                    ' xAxis starts as uap of the element plane's ufd vector and the outline
                    ' tangent, and VectorNormalizer.van is applied when its vpe value falls below
                    ' suz(13). yAxis is the start-to-end difference. The second uap pass rebuilds
                    ' xAxis from yAxis. Plane's constructor then keeps xAxis as the X direction
                    ' and makes Y perpendicular to it within the xAxis/yAxis plane.
                    Dim xAxis As Vector3d = CrossProductCalculator.uap(FrameVectorCalc.ufd(elementPlane), TangentReader.GetTangent(OutlineCurveReader.Invoke(currentDocument)))
                    If VectorAxisClassifierB.vpe(xAxis) < IntTable.suz(13) Then VectorNormalizer.van(xAxis)
                    Dim yAxis As Vector3d = CurveFactory2.Subtract(startPoint, endPoint)
                    If VectorAxisClassifierC.uuj(yAxis) < IntTable.suz(13) Then VectorNormalizer.van(yAxis)
                    xAxis = CrossProductCalculator.uap(yAxis, CrossProductCalculator.uap(xAxis, yAxis))
                    If VectorAxisClassifierB.vpe(xAxis) < IntTable.suz(13) Then VectorNormalizer.van(xAxis)
                    jointPlane = New Plane(startPoint, xAxis, yAxis)
                    ' The finished plane is passed to PlaneRotator.Rotate with
                    ' RotationAngleReader.Read and UnitVectorProvider.tki(). That angle changes
                    ' the plane's Y axis, which is the lift direction and the axis of every probe
                    ' below.
                    PlaneRotator.Rotate(jointPlane, RotationAngleReader.Read(currentDocument), UnitVectorProvider.tki())
                Else
                    ' In pick mode the plane is built twice. The first plane supplies
                    ' ufd(jointPlane), which uap combines with the start-to-end vector to give the
                    ' final X direction, and the second plane uses that X with the same Y.
                    Dim fallbackX As Vector3d = UnitVectorProvider.tki()
                    Dim fallbackY As Vector3d = CurveFactory2.Subtract(startPoint, endPoint)
                    jointPlane = New Plane(startPoint, fallbackX, fallbackY)
                    fallbackX = CrossProductCalculator.uap(fallbackY, FrameVectorCalc.ufd(jointPlane))
                    jointPlane = New Plane(startPoint, fallbackX, fallbackY)
                End If

                If If(IsSurfaceRepresentable.why(currentDocument), 1, 0) = IntTable.suw(0) Then
                    ' surfaceOffset measures how far the model surface lies from startPoint along
                    ' the plane's Y axis. The probe runs from startPoint along that axis scaled by
                    ' suz(20). The reader is chosen with tje outside and tkq inside, which gives
                    ' the same A-to-D mapping as elsewhere.
                    Dim depthLine As New Line(startPoint, VectorScaler3.ubx(IntTable.suz(20), NormalCalc.GetYAxis(jointPlane)))
                    If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                        If If(FlagSettingsReader.tkq(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) Then
                            CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(depthLine), BrepReaderA.uwd(currentDocument), IntTable.suz(16), Nothing, depthHits)
                        Else
                            CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(depthLine), BrepReaderC.uzh(currentDocument), IntTable.suz(16), Nothing, depthHits)
                        End If
                    Else
                        If If(FlagSettingsReader.tkq(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) Then
                            CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(depthLine), BrepReaderB.uzf(currentDocument), IntTable.suz(16), Nothing, depthHits)
                        Else
                            CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(depthLine), BrepReaderD.uzj(currentDocument), IntTable.suz(16), Nothing, depthHits)
                        End If
                    End If
                    ' Only when there are more than IntTable.suw(2) hits does the higher of the
                    ' first two hits set the distance. Fewer hits, and pick mode, leave
                    ' surfaceOffset at suz(13).
                    If depthHits.Length > IntTable.suw(2) Then
                        Dim depthPoint As Point3d
                        If CoordinateZ.GetZ(depthHits(IntTable.suw(0))) > CoordinateZ.GetZ(depthHits(IntTable.suw(2))) Then
                            depthPoint = depthHits(IntTable.suw(0))
                        Else
                            depthPoint = depthHits(IntTable.suw(2))
                        End If
                        surfaceOffset = DistanceCalculator.Distance(depthPoint, startPoint)
                    Else
                        surfaceOffset = IntTable.suz(13)
                    End If
                Else
                    surfaceOffset = IntTable.suz(13)
                End If

                ' sideCount sets the last value of side. Without DoubleSidedFlag.wrm the loop
                ' makes exactly one pass, with side = IntTable.suw(0). In that case simpleOpen,
                ' simpleClosed, openHalfA and closedHalfA are not built here, and openHalfA and
                ' closedHalfA are later made by mirroring the B halves.
                sideCount = IntTable.suw(0)
                If DoubleSidedFlag.wrm(currentDocument) Then sideCount = IntTable.suw(2)

                For side As Integer = IntTable.suw(0) To sideCount Step IntTable.suw(2)
                    ' The profile corners are scaled by geo in X and vol in Y. On side
                    ' IntTable.suw(0), pointC sits at outerFactor times geo, giving a step from
                    ' pointB. On the other side pointC equals pointB, so segment2 has zero length
                    ' there and that side's branch leaves it out. pointD rises from pointC by
                    ' JointOffsetReader.wro.
                    pointA = New Point3d(innerFactor * geo, IntTable.suz(13), IntTable.suz(13))
                    pointB = New Point3d(innerFactor * geo, heightFactor * vol, IntTable.suz(13))
                    If side = IntTable.suw(0) Then
                        pointC = New Point3d(outerFactor * geo, heightFactor * vol, IntTable.suz(13))
                        pointD = New Point3d(outerFactor * geo, heightFactor * vol + JointOffsetReader.wro(currentDocument), IntTable.suz(13))
                    Else
                        pointC = New Point3d(innerFactor * geo, heightFactor * vol, IntTable.suz(13))
                        pointD = New Point3d(innerFactor * geo, heightFactor * vol + JointOffsetReader.wro(currentDocument), IntTable.suz(13))
                    End If
                    ' pointE sits at X = suz(13), with its Y raised by both pointD's Y and
                    ' pointD's X: for pointD = (3, 5), pointE.Y is 8. pointF lies suz(108) times
                    ' the joint width below pointE in Y and is the reference for innerOffset and
                    ' outerOffset.
                    pointE = New Point3d(IntTable.suz(13), PointYReader2.GetY(pointD) + PointXReader2.GetX(pointD), IntTable.suz(13))
                    pointF = New Point3d(IntTable.suz(13), PointYReader2.GetY(pointE) - IntTable.suz(108) * JointWidthReader.wrq(currentDocument), IntTable.suz(13))

                    Dim segment1 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(pointA, pointB))
                    Dim segment2 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(pointB, pointC))
                    Dim segment3 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(pointC, pointD))
                    Dim segment4 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(pointD, pointE))

                    ' On side IntTable.suw(0), the corners at pointB, pointC and pointD are
                    ' rounded in turn. Each fillet size is the shorter of the two segments meeting
                    ' there times FilletRatioReader.wrs. With segment1 4 long, segment2 6 long and
                    ' a ratio of 0.25, the first fillet uses 1. The fillet ends then become trim
                    ' bounds, so each trimmed segment meets its fillets end to end.
                    If side = IntTable.suw(0) Then
                        Dim filletSize As Double
                        If CurveLengthCalculator.GetLength(segment1) < CurveLengthCalculator.GetLength(segment2) Then
                            filletSize = CurveLengthCalculator.GetLength(segment1) * FilletRatioReader.wrs(currentDocument)
                        Else
                            filletSize = CurveLengthCalculator.GetLength(segment2) * FilletRatioReader.wrs(currentDocument)
                        End If
                        CurveParameterFinder.ClosestPoint(segment1, CurveParameterPoint.ubd(segment1, CurveLengthCalculator.GetLength(segment1) - filletSize), paramA)
                        CurveParameterFinder.ClosestPoint(segment2, CurveParameterPoint.ubd(segment1, filletSize), paramB)
                        Dim fillet1 As NurbsCurve = ArcBuilder.ToNurbsCurve(CurveBlender.CreateFillet(segment1, segment2, filletSize, paramA, paramB))
                        ' segment1 is kept from its start to where fillet1 begins, and segment2
                        ' from where fillet1 ends to its own end. The later corners repeat this on
                        ' the already trimmed piece, so trimmed2 and trimmed3 lose material at
                        ' both ends.
                        CurveParameterFinder.ClosestPoint(segment1, PointReader.GetStartPoint(segment1), paramA)
                        CurveParameterFinder.ClosestPoint(segment1, PointReader.GetStartPoint(fillet1), paramB)
                        Dim trimmed1 As Curve = CurveTrimmer.Trim(segment1, paramA, paramB)
                        CurveParameterFinder.ClosestPoint(segment2, AnchorPointReader.GetEndPoint(fillet1), paramA)
                        CurveParameterFinder.ClosestPoint(segment2, AnchorPointReader.GetEndPoint(segment2), paramB)
                        Dim trimmed2 As Curve = CurveTrimmer.Trim(segment2, paramA, paramB)

                        ' The second fillet takes its size from the untrimmed segment2 and
                        ' segment3 but fillets trimmed2. The size therefore still refers to the
                        ' full corner legs.
                        If CurveLengthCalculator.GetLength(segment2) < CurveLengthCalculator.GetLength(segment3) Then
                            filletSize = CurveLengthCalculator.GetLength(segment2) * FilletRatioReader.wrs(currentDocument)
                        Else
                            filletSize = CurveLengthCalculator.GetLength(segment3) * FilletRatioReader.wrs(currentDocument)
                        End If
                        CurveParameterFinder.ClosestPoint(trimmed2, CurveParameterPoint.ubd(trimmed2, CurveLengthCalculator.GetLength(trimmed2) - filletSize), paramA)
                        CurveParameterFinder.ClosestPoint(segment3, CurveParameterPoint.ubd(trimmed2, filletSize), paramB)
                        Dim fillet2 As NurbsCurve = ArcBuilder.ToNurbsCurve(CurveBlender.CreateFillet(trimmed2, segment3, filletSize, paramA, paramB))
                        CurveParameterFinder.ClosestPoint(trimmed2, PointReader.GetStartPoint(trimmed2), paramA)
                        CurveParameterFinder.ClosestPoint(trimmed2, PointReader.GetStartPoint(fillet2), paramB)
                        trimmed2 = CurveTrimmer.Trim(trimmed2, paramA, paramB)
                        CurveParameterFinder.ClosestPoint(segment3, AnchorPointReader.GetEndPoint(fillet2), paramA)
                        CurveParameterFinder.ClosestPoint(segment3, AnchorPointReader.GetEndPoint(segment3), paramB)
                        Dim trimmed3 As Curve = CurveTrimmer.Trim(segment3, paramA, paramB)

                        ' The third corner leaves trimmed4 running on to pointE. roundedOpen ends
                        ' there, while roundedClosed replaces that end with the rounded tip built
                        ' next.
                        If CurveLengthCalculator.GetLength(segment3) < CurveLengthCalculator.GetLength(segment4) Then
                            filletSize = CurveLengthCalculator.GetLength(segment3) * FilletRatioReader.wrs(currentDocument)
                        Else
                            filletSize = CurveLengthCalculator.GetLength(segment4) * FilletRatioReader.wrs(currentDocument)
                        End If
                        CurveParameterFinder.ClosestPoint(trimmed3, CurveParameterPoint.ubd(trimmed3, CurveLengthCalculator.GetLength(trimmed3) - filletSize), paramA)
                        CurveParameterFinder.ClosestPoint(segment4, CurveParameterPoint.ubd(trimmed3, filletSize), paramB)
                        Dim fillet3 As NurbsCurve = ArcBuilder.ToNurbsCurve(CurveBlender.CreateFillet(trimmed3, segment4, filletSize, paramA, paramB))
                        CurveParameterFinder.ClosestPoint(trimmed3, PointReader.GetStartPoint(trimmed3), paramA)
                        CurveParameterFinder.ClosestPoint(trimmed3, PointReader.GetStartPoint(fillet3), paramB)
                        trimmed3 = CurveTrimmer.Trim(trimmed3, paramA, paramB)
                        CurveParameterFinder.ClosestPoint(segment4, AnchorPointReader.GetEndPoint(fillet3), paramA)
                        CurveParameterFinder.ClosestPoint(segment4, AnchorPointReader.GetEndPoint(segment4), paramB)
                        Dim trimmed4 As Curve = CurveTrimmer.Trim(segment4, paramA, paramB)

                        ' The tip is rounded by filleting trimmed4 with its own mirror image under
                        ' the transform ShellHolder017.vec builds from PlaneProviderA.wry(). The
                        ' fillet size is the third corner's size times suz(1), and suz(13) serves
                        ' as both parameter hints. A PlaneSurface on that same plane splits the
                        ' fillet, and the part whose start has the larger X becomes halfFillet.
                        Dim mirroredEnd As Curve = CurveConverter3.Duplicate(trimmed4)
                        Dim mirror As Transform = ShellHolder017.vec(PlaneProviderA.wry())
                        BrepEditor.Transform(mirroredEnd, mirror)
                        Dim endFillet As NurbsCurve = ArcBuilder.ToNurbsCurve(CurveBlender.CreateFillet(trimmed4, mirroredEnd, filletSize * IntTable.suz(1), IntTable.suz(13), IntTable.suz(13)))
                        Dim splitParts As Curve() = CurveSplitter3.Split(endFillet, New PlaneSurface(PlaneProviderA.wry(), New Interval(IntTable.suz(19), IntTable.suz(20)), New Interval(IntTable.suz(19), IntTable.suz(20))), IntTable.suz(16))
                        Dim halfFillet As NurbsCurve
                        If PointXReader2.GetX(PointReader.GetStartPoint(splitParts(IntTable.suw(0)))) > PointXReader2.GetX(PointReader.GetStartPoint(splitParts(IntTable.suw(2)))) Then
                            halfFillet = CType(splitParts(IntTable.suw(0)), NurbsCurve)
                        Else
                            halfFillet = CType(splitParts(IntTable.suw(2)), NurbsCurve)
                        End If
                        ' If halfFillet runs toward larger X, CurveDisposer.uvb is applied to it
                        ' first. trimmed4 is then cut from its start to halfFillet's start, so the
                        ' tip piece joins the trimmed end segment.
                        If PointXReader2.GetX(PointReader.GetStartPoint(halfFillet)) < PointXReader2.GetX(AnchorPointReader.GetEndPoint(halfFillet)) Then CurveDisposer.uvb(halfFillet)
                        CurveParameterFinder.ClosestPoint(trimmed4, PointReader.GetStartPoint(trimmed4), paramA)
                        CurveParameterFinder.ClosestPoint(trimmed4, PointReader.GetStartPoint(halfFillet), paramB)
                        Dim trimmedEnd As Curve = CurveTrimmer.Trim(trimmed4, paramA, paramB)

                        ' VB array bounds are upper indices, so New Curve(n - 1) {} holds n
                        ' elements. The slots are addressed through table entries. Only the first
                        ' curve from CurveArrayJoiner.uvh is kept, so every piece must join into
                        ' one curve for roundedOpen to cover the whole path.
                        Dim roundedParts As Curve() = New Curve(IntTable.suw(14) - 1) {}
                        roundedParts(IntTable.suw(0)) = trimmed1
                        roundedParts(IntTable.suw(2)) = fillet1
                        roundedParts(IntTable.suw(4)) = trimmed2
                        roundedParts(IntTable.suw(1)) = fillet2
                        roundedParts(IntTable.suw(5)) = trimmed3
                        roundedParts(IntTable.suw(6)) = fillet3
                        roundedParts(IntTable.suw(7)) = trimmed4
                        roundedOpen = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(roundedParts)(IntTable.suw(0)))

                        ' closedParts repeats the open list but ends with trimmedEnd and
                        ' halfFillet. roundedClosed therefore carries the rounded tip in place of
                        ' the straight end.
                        Dim closedParts As Curve() = New Curve(IntTable.suw(9) - 1) {}
                        closedParts(IntTable.suw(0)) = trimmed1
                        closedParts(IntTable.suw(2)) = fillet1
                        closedParts(IntTable.suw(4)) = trimmed2
                        closedParts(IntTable.suw(1)) = fillet2
                        closedParts(IntTable.suw(5)) = trimmed3
                        closedParts(IntTable.suw(6)) = fillet3
                        closedParts(IntTable.suw(7)) = trimmedEnd
                        closedParts(IntTable.suw(14)) = halfFillet
                        roundedClosed = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(closedParts)(IntTable.suw(0)))
                    Else
                        ' This side has no corner fillets; only the tip is rounded. The same
                        ' mirror, fillet and split steps are applied to segment4, with a size
                        ' taken from segment3 and segment4.
                        Dim mirroredSegment As Curve = CurveConverter3.Duplicate(segment4)
                        Dim segmentMirror As Transform = ShellHolder017.vec(PlaneProviderA.wry())
                        BrepEditor.Transform(mirroredSegment, segmentMirror)
                        Dim filletSize2 As Double
                        If CurveLengthCalculator.GetLength(segment3) < CurveLengthCalculator.GetLength(segment4) Then
                            filletSize2 = CurveLengthCalculator.GetLength(segment3) * FilletRatioReader.wrs(currentDocument)
                        Else
                            filletSize2 = CurveLengthCalculator.GetLength(segment4) * FilletRatioReader.wrs(currentDocument)
                        End If
                        Dim endFillet2 As NurbsCurve = ArcBuilder.ToNurbsCurve(CurveBlender.CreateFillet(segment4, mirroredSegment, filletSize2 * IntTable.suz(1), IntTable.suz(13), IntTable.suz(13)))
                        Dim splitParts2 As Curve() = CurveSplitter3.Split(endFillet2, New PlaneSurface(PlaneProviderA.wry(), New Interval(IntTable.suz(19), IntTable.suz(20)), New Interval(IntTable.suz(19), IntTable.suz(20))), IntTable.suz(16))
                        Dim halfFillet2 As NurbsCurve
                        If PointXReader2.GetX(PointReader.GetStartPoint(splitParts2(IntTable.suw(0)))) > PointXReader2.GetX(PointReader.GetStartPoint(splitParts2(IntTable.suw(2)))) Then
                            halfFillet2 = CType(splitParts2(IntTable.suw(0)), NurbsCurve)
                        Else
                            halfFillet2 = CType(splitParts2(IntTable.suw(2)), NurbsCurve)
                        End If
                        If PointXReader2.GetX(PointReader.GetStartPoint(halfFillet2)) < PointXReader2.GetX(AnchorPointReader.GetEndPoint(halfFillet2)) Then CurveDisposer.uvb(halfFillet2)
                        CurveParameterFinder.ClosestPoint(segment4, PointReader.GetStartPoint(segment4), paramC)
                        CurveParameterFinder.ClosestPoint(segment4, PointReader.GetStartPoint(halfFillet2), paramD)
                        Dim trimmedEnd2 As Curve = CurveTrimmer.Trim(segment4, paramC, paramD)

                        ' segment2 is left out because it has zero length on this side. simpleOpen
                        ' runs from pointA to pointB, on from pointC, which equals pointB, to
                        ' pointD, and then to pointE. simpleClosed swaps the last piece for
                        ' trimmedEnd2 and halfFillet2.
                        Dim simpleParts As Curve() = New Curve(IntTable.suw(1) - 1) {}
                        simpleParts(IntTable.suw(0)) = segment1
                        simpleParts(IntTable.suw(2)) = segment3
                        simpleParts(IntTable.suw(4)) = segment4
                        simpleOpen = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(simpleParts)(IntTable.suw(0)))

                        Dim openParts As Curve() = New Curve(IntTable.suw(5) - 1) {}
                        openParts(IntTable.suw(0)) = segment1
                        openParts(IntTable.suw(2)) = segment3
                        openParts(IntTable.suw(4)) = trimmedEnd2
                        openParts(IntTable.suw(1)) = halfFillet2
                        simpleClosed = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(openParts)(IntTable.suw(0)))
                    End If

                    ' innerOffset and outerOffset are measured down from pointF's Y. innerOffset
                    ' subtracts CutterOffsetReader.wsc and the wall thickness; outerOffset
                    ' subtracts slotDepth and the wall thickness. With pointF.Y 20, wsc 2,
                    ' slotDepth 5 and a wall of 1.5, they are 16.5 and 13.5. pointF depends on
                    ' pointD's X, which differs by side, so the last side pass sets the values
                    ' used later.
                    Dim slotDepth As Double = IntTable.suz(109) * JointWidthReader.wrq(currentDocument)
                    innerOffset = PointYReader2.GetY(pointF) - CutterOffsetReader.wsc(currentDocument) - WallThicknessReader.wse(currentDocument)
                    outerOffset = PointYReader2.GetY(pointF) - slotDepth - WallThicknessReader.wse(currentDocument)

                    ' The IntTable.suw(2) halves are simpleOpen joined with its copy under the
                    ' PlaneProviderA.wry() transform, then moved from OriginProvider.tom() to
                    ' r_Plane's origin. The same is done for simpleClosed.
                    If side = IntTable.suw(2) Then
                        Dim halfA As Curve = CurveConverter3.Duplicate(simpleOpen)
                        Dim halfB As Curve = CurveConverter3.Duplicate(simpleOpen)
                        Dim mirrorA As Transform = ShellHolder017.vec(PlaneProviderA.wry())
                        Dim mirrorB As Transform = ShellHolder017.vec(CurveOptionFactory.uuv())
                        BrepEditor.Transform(halfB, mirrorA)
                        Dim pairA As Curve() = New Curve(IntTable.suw(4) - 1) {}
                        pairA(IntTable.suw(0)) = halfA
                        pairA(IntTable.suw(2)) = halfB
                        openHalfA = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(pairA)(IntTable.suw(0)))
                        SurfaceSetter.Translate(openHalfA, CurveFactory2.Subtract(PointFactory2.GetOrigin(r_Plane), OriginProvider.tom()))

                        Dim halfC As Curve = CurveConverter3.Duplicate(simpleClosed)
                        Dim halfD As Curve = CurveConverter3.Duplicate(simpleClosed)
                        mirrorA = ShellHolder017.vec(PlaneProviderA.wry())
                        mirrorB = ShellHolder017.vec(CurveOptionFactory.uuv())
                        BrepEditor.Transform(halfD, mirrorA)
                        Dim pairB As Curve() = New Curve(IntTable.suw(4) - 1) {}
                        pairB(IntTable.suw(0)) = halfC
                        pairB(IntTable.suw(2)) = halfD
                        closedHalfA = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(pairB)(IntTable.suw(0)))
                        SurfaceSetter.Translate(closedHalfA, CurveFactory2.Subtract(PointFactory2.GetOrigin(r_Plane), OriginProvider.tom()))
                    Else
                        ' The rounded halves come from two copies. partC gets the
                        ' CurveOptionFactory.uuv() transform and then the PlaneProviderA.wry()
                        ' one, while partD gets only the uuv() transform. The two are joined and
                        ' moved to r_Plane's origin, and the closed version follows the same order
                        ' of transforms.
                        Dim partA As Curve = CurveConverter3.Duplicate(roundedOpen)
                        Dim partB As Curve = CurveConverter3.Duplicate(roundedOpen)
                        Dim partC As Curve = CurveConverter3.Duplicate(roundedOpen)
                        Dim partD As Curve = CurveConverter3.Duplicate(roundedOpen)
                        Dim mirrorC As Transform = ShellHolder017.vec(PlaneProviderA.wry())
                        Dim mirrorD As Transform = ShellHolder017.vec(CurveOptionFactory.uuv())
                        BrepEditor.Transform(partB, mirrorC)
                        BrepEditor.Transform(partC, mirrorD)
                        BrepEditor.Transform(partC, mirrorC)
                        BrepEditor.Transform(partD, mirrorD)
                        Dim pairC As Curve() = New Curve(IntTable.suw(4) - 1) {}
                        pairC(IntTable.suw(0)) = partC
                        pairC(IntTable.suw(2)) = partD
                        openHalfB = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(pairC)(IntTable.suw(0)))
                        SurfaceSetter.Translate(openHalfB, CurveFactory2.Subtract(PointFactory2.GetOrigin(r_Plane), OriginProvider.tom()))

                        Dim partE As Curve = CurveConverter3.Duplicate(roundedClosed)
                        Dim partF As Curve = CurveConverter3.Duplicate(roundedClosed)
                        Dim partG As Curve = CurveConverter3.Duplicate(roundedClosed)
                        Dim partH As Curve = CurveConverter3.Duplicate(roundedClosed)
                        mirrorC = ShellHolder017.vec(PlaneProviderA.wry())
                        mirrorD = ShellHolder017.vec(CurveOptionFactory.uuv())
                        BrepEditor.Transform(partF, mirrorC)
                        BrepEditor.Transform(partG, mirrorD)
                        BrepEditor.Transform(partG, mirrorC)
                        BrepEditor.Transform(partH, mirrorD)
                        Dim pairD As Curve() = New Curve(IntTable.suw(4) - 1) {}
                        pairD(IntTable.suw(0)) = partG
                        pairD(IntTable.suw(2)) = partH
                        closedHalfB = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(pairD)(IntTable.suw(0)))
                        SurfaceSetter.Translate(closedHalfB, CurveFactory2.Subtract(PointFactory2.GetOrigin(r_Plane), OriginProvider.tom()))
                    End If
                Next

                ' Double-sided joints join the simple A halves with the rounded B halves, so the
                ' two sides differ. Otherwise the A halves are copies of the B halves under the
                ' CurveOptionFactory.uuv() transform, so both sides carry the rounded features.
                If DoubleSidedFlag.wrm(currentDocument) Then
                    Dim joinOpen As Curve() = New Curve(IntTable.suw(4) - 1) {}
                    joinOpen(IntTable.suw(0)) = openHalfA
                    joinOpen(IntTable.suw(2)) = openHalfB
                    openProfile = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(joinOpen)(IntTable.suw(0)))
                    Dim joinClosed As Curve() = New Curve(IntTable.suw(4) - 1) {}
                    joinClosed(IntTable.suw(0)) = closedHalfA
                    joinClosed(IntTable.suw(2)) = closedHalfB
                    closedProfile = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(joinClosed)(IntTable.suw(0)))
                Else
                    Dim mirrorY As Transform = ShellHolder017.vec(CurveOptionFactory.uuv())
                    openHalfA = CType(CurveConverter3.Duplicate(openHalfB), NurbsCurve)
                    closedHalfA = CType(CurveConverter3.Duplicate(closedHalfB), NurbsCurve)
                    BrepEditor.Transform(openHalfA, mirrorY)
                    BrepEditor.Transform(closedHalfA, mirrorY)
                    Dim joinOpen As Curve() = New Curve(IntTable.suw(4) - 1) {}
                    joinOpen(IntTable.suw(0)) = openHalfA
                    joinOpen(IntTable.suw(2)) = openHalfB
                    openProfile = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(joinOpen)(IntTable.suw(0)))
                    Dim joinClosed As Curve() = New Curve(IntTable.suw(4) - 1) {}
                    joinClosed(IntTable.suw(0)) = closedHalfA
                    joinClosed(IntTable.suw(2)) = closedHalfB
                    closedProfile = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(joinClosed)(IntTable.suw(0)))
                End If

                ' The lift is found by probing the model at innerOffset along the plane's ufd
                ' direction. A line through that point along the plane's Y axis, extended by
                ' suz(110) both ways, is intersected with the brep chosen by tje/tkq. At least two
                ' hits are needed, and the higher of the first two becomes topHit.
                Dim planeOrigin As Point3d = PointFactory2.GetOrigin(jointPlane)
                Dim xDirection As Vector3d = FrameVectorCalc.ufd(jointPlane)
                If VectorAxisClassifierA.vpc(xDirection) > IntTable.suz(13) Then VectorNormalizer.van(xDirection)
                xDirection = VectorScaler.vpa(xDirection, innerOffset)
                Dim shiftedPoint As Point3d = MidpointCalculator.Add(planeOrigin, xDirection)
                Dim upperPoint As Point3d = MidpointCalculator.Add(shiftedPoint, NormalCalc.GetYAxis(jointPlane))
                Dim probeLine As New Line(shiftedPoint, upperPoint)
                LineExtender.Extend(probeLine, IntTable.suz(110), IntTable.suz(110))
                If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                    If If(FlagSettingsReader.tkq(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) Then
                        CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(probeLine), BrepReaderA.uwd(currentDocument), IntTable.suz(16), Nothing, probeHits)
                    Else
                        CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(probeLine), BrepReaderC.uzh(currentDocument), IntTable.suz(16), Nothing, probeHits)
                    End If
                Else
                    If If(FlagSettingsReader.tkq(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) Then
                        CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(probeLine), BrepReaderB.uzf(currentDocument), IntTable.suz(16), Nothing, probeHits)
                    Else
                        CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(probeLine), BrepReaderD.uzj(currentDocument), IntTable.suz(16), Nothing, probeHits)
                    End If
                End If
                Dim topHit As Point3d
                If CoordinateZ.GetZ(probeHits(IntTable.suw(0))) > CoordinateZ.GetZ(probeHits(IntTable.suw(2))) Then
                    topHit = probeHits(IntTable.suw(0))
                Else
                    topHit = probeHits(IntTable.suw(2))
                End If
                ' A line from topHit along the plane's ufd direction is intersected with
                ' jointPlane. Its first intersection is projectedPoint, the base from which the
                ' lift is measured.
                Dim normalLine As New Line(topHit, FrameVectorCalc.ufd(jointPlane))
                LineExtender.Extend(normalLine, IntTable.suz(110), IntTable.suz(110))
                Dim projectedPoint As Point3d = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurvePlaneIntersector.Intersect(CurveConverter2.ToNurbsCurve(normalLine), jointPlane, IntTable.suz(16)), IntTable.suw(0)))
                Dim normalCheck As Vector3d = NormalCalc.GetYAxis(jointPlane)
                If VectorAxisClassifierC.uuj(normalCheck) > IntTable.suz(13) Then VectorNormalizer.van(normalCheck)
                ' normalVector is the plane's Y axis after VectorNormalizer.van. It is the lift
                ' direction here and the axis probe's direction after the loop.
                normalVector = NormalCalc.GetYAxis(jointPlane)
                VectorNormalizer.van(normalVector)
                ' totalHeight stacks firstHeight, layer A, secondHeight, layer B and layer C on
                ' top of surfaceOffset, the same terms that set the block Z levels later. When
                ' startPoint lies above projectedPoint, their distance is added as well. Heights
                ' of 2, 1, 3, 1 and 0.5 with a surfaceOffset of 1.5 give 9, and a startPoint 4
                ' higher raises that to 13.
                Dim totalHeight As Double = firstHeight + LayerHeightReaderA.wsg(currentDocument) + secondHeight + LayerHeightReaderB.wsi(currentDocument) + LayerHeightReaderC.wsk(currentDocument) + surfaceOffset
                Dim dropDistance As Double = DistanceCalculator.Distance(startPoint, projectedPoint)
                If CoordinateZ.GetZ(startPoint) > CoordinateZ.GetZ(projectedPoint) Then totalHeight += dropDistance
                Dim liftVector As Vector3d = VectorScaler3.ubx(totalHeight, normalVector)
                basePoint = MidpointCalculator.Add(projectedPoint, liftVector)
                ' basePoint and jointPlane move by the same liftVector, so basePoint stays level
                ' with the lifted plane. The two transforms computed next use the lifted plane.
                PlaneTranslator.Translate(jointPlane, liftVector)
                toWorld = PlaneToPlaneTransform.wdg(jointPlane, r_Plane)
                toLocal = PlaneToPlaneTransform.wdg(r_Plane, jointPlane)
                ' In pick mode the loop leaves here, before any target test, and keeps the
                ' profiles and transforms from this single pass.
                If IsSurfaceRepresentable.why(currentDocument) Then Exit Do

                ' Outside pick mode, a copy of the open profile is placed with toLocal and
                ' intersected with TargetBrepReader.wsm. Overlap curves or points mean the profile
                ' touches that brep at the current scales.
                profileCopy = CType(CurveConverter3.Duplicate(openProfile), NurbsCurve)
                BrepEditor.Transform(profileCopy, toLocal)
                Dim targetBrep As Brep = TargetBrepReader.wsm(currentDocument)
                CurveSplitter4.tzv(profileCopy, targetBrep, IntTable.suz(16), overlapCurves, overlapPoints)
                If overlapFound Then Exit Do
                ' VB gives And precedence over Or, so the condition reads: any overlap points, or
                ' overlap curves together with the width test; both operators evaluate every
                ' operand. When the condition holds, geo and vol shrink by StepSizeReader.wso and
                ' overlapFound is set; otherwise both grow by suz(14). With geo 10 and a step of
                ' 0.5, an overlap yields 9.5.
                If overlapPoints.Length > IntTable.suw(0) Or overlapCurves.Length > IntTable.suw(0) And If(Not (geo >= minimumWidth + IntTable.suz(28)), 1, 0) = IntTable.suw(0) Then
                    geo -= StepSizeReader.wso(currentDocument)
                    vol -= StepSizeReader.wso(currentDocument)
                    overlapFound = IntTable.suw(2) <> 0
                Else
                    geo += IntTable.suz(14)
                    vol += IntTable.suz(14)
                End If
                ' After each change geo is capped at WidthLimitReader.wra and vol at
                ' HeightLimitReader.wsq. Growth without overlap therefore stops at those limits
                ' while the attempts continue.
                If geo > WidthLimitReader.wra(currentDocument) Then geo = WidthLimitReader.wra(currentDocument)
                If vol > HeightLimitReader.wsq(currentDocument) Then vol = HeightLimitReader.wsq(currentDocument)
                attempt += IntTable.suw(2)
            Loop While attempt <= IntTable.suw(3)

            ' After the loop, the axis probe runs from the lifted plane origin along normalVector
            ' scaled by suz(21), extended by suz(52) at both ends. Outside pick mode, the first
            ' hit on BrepArrayConverter.ucv or on mainElement's brep becomes bottomPoint. In pick
            ' mode the lowest-Z hit on the tje/tkq brep is used.
            Dim axisLine As New Line(PointFactory2.GetOrigin(jointPlane), VectorScaler3.ubx(IntTable.suz(21), normalVector))
            LineExtender.Extend(axisLine, IntTable.suz(52), IntTable.suz(52))
            If If(IsSurfaceRepresentable.why(currentDocument), 1, 0) = IntTable.suw(0) Then
                If If(FlagSettingsReader.tkq(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) Then
                    CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(axisLine), BrepArrayConverter.ucv(currentDocument), IntTable.suz(16), Nothing, axisHits)
                Else
                    CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(axisLine), BrepConverter.ukn(mainElement), IntTable.suz(16), Nothing, axisHits)
                End If
                bottomPoint = axisHits(IntTable.suw(0))
            Else
                If If(FlagSettingsReader.tkq(currentDocument), 1, 0) = IntTable.suw(0) Then
                    If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                        CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(axisLine), BrepReaderA.uwd(currentDocument), IntTable.suz(16), Nothing, axisHits)
                    Else
                        CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(axisLine), BrepReaderB.uzf(currentDocument), IntTable.suz(16), Nothing, axisHits)
                    End If
                Else
                    If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                        CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(axisLine), BrepReaderC.uzh(currentDocument), IntTable.suz(16), Nothing, axisHits)
                    Else
                        CurveSplitter4.tzv(CurveConverter2.ToNurbsCurve(axisLine), BrepReaderD.uzj(currentDocument), IntTable.suz(16), Nothing, axisHits)
                    End If
                End If
                ' lowestZ starts at IntTable.suw(37), so only hits below that value can replace
                ' bottomPoint. If none does, bottomPoint keeps its declared value.
                Dim lowestZ As Double = IntTable.suw(37)
                For Each hit As Point3d In axisHits
                    If CoordinateZ.GetZ(hit) < lowestZ Then
                        lowestZ = CoordinateZ.GetZ(hit)
                        bottomPoint = New Point3d(hit)
                    End If
                Next
            End If

            ' depth is the distance from the lifted origin to bottomPoint, less suz(111) times
            ' SingletonHolder468.GetLength divided by suz(112).
            Dim depth As Double = LineLengthCalculator.GetLength(New Line(PointFactory2.GetOrigin(jointPlane), bottomPoint)) - IntTable.suz(111) * SingletonHolder468.GetLength(currentDocument) / IntTable.suz(112)
            ' depth is a divisor here and in every taper factor below, so it must be nonzero. A
            ' bottomPoint closer than the subtracted term gives a negative depth, which reverses
            ' the taper moves.
            Dim taperSlope As Double = AngleFunction.wss(IntTable.suz(113) / depth)

            Dim taperedCurve As Curve = CurveConverter3.Duplicate(openProfile)
            ' The taper uses pointC's Y as its reference: scale1 = (pointC.Y + teo(taperAngle) *
            ' depth / suz(1)) / pointC.Y, so pointC.Y must be nonzero. pointC.Y of 10 and a teo
            ' term of 2 give 1.2. scale1 is passed as the first factor with
            ' PlaneFactory2.WorldXY() and suz(21) for the other two, and the copy then moves by
            ' -depth * suz(28) in Z.
            Dim scale1 As Double = (PointYReader2.GetY(pointC) + SingletonHolder520.teo(taperAngle) * depth / IntTable.suz(1)) / PointYReader2.GetY(pointC)
            Dim scaleXform As Transform = PlaneFactory.Scale(PlaneFactory2.WorldXY(), scale1, IntTable.suz(21), IntTable.suz(21))
            Dim scaledPoint As Point3d = TransformedPoint.wdk(pointC, scaleXform)
            BrepEditor.Transform(taperedCurve, scaleXform)
            SurfaceSetter.Translate(taperedCurve, New Vector3d(IntTable.suz(13), IntTable.suz(13), -depth * IntTable.suz(28)))
            ' The second stage starts from the first stage's scaled and moved copy. Its factor
            ' therefore uses scaledPoint's Y, and its Z move adds to the first one.
            Dim taperedCurve2 As Curve = CurveConverter3.Duplicate(taperedCurve)
            Dim scale2 As Double = (PointYReader2.GetY(scaledPoint) + SingletonHolder520.teo(IntTable.suz(56) * taperFactor) * depth / IntTable.suz(1)) / PointYReader2.GetY(scaledPoint)
            scaleXform = PlaneFactory.Scale(PlaneFactory2.WorldXY(), scale2, IntTable.suz(21), IntTable.suz(21))
            BrepEditor.Transform(taperedCurve2, scaleXform)
            SurfaceSetter.Translate(taperedCurve2, New Vector3d(IntTable.suz(13), IntTable.suz(13), -depth / IntTable.suz(1) * IntTable.suz(56)))
            ' Each loft runs through three sections: the start curve, the first curve
            ' CurveTweener.wsu gives between start and end, and the end curve. The two lofts are
            ' joined at tolerance suz(16) and capped with BrepCapper.tnm. Only the first brep of
            ' each result is used.
            Dim loftCurves1 As Curve() = New Curve(IntTable.suw(1) - 1) {}
            loftCurves1(IntTable.suw(0)) = openProfile
            loftCurves1(IntTable.suw(2)) = CurveTweener.wsu(openProfile, taperedCurve, IntTable.suw(2))(IntTable.suw(0))
            loftCurves1(IntTable.suw(4)) = taperedCurve
            Dim loftA As Brep = LoftBuilder.wjy(loftCurves1, UnsetPointProvider.GetPoint(), UnsetPointProvider.GetPoint(), CType(IntTable.suw(1), LoftType), IntTable.suw(0) <> 0)(IntTable.suw(0))
            Dim loftCurves2 As Curve() = New Curve(IntTable.suw(1) - 1) {}
            loftCurves2(IntTable.suw(0)) = taperedCurve
            loftCurves2(IntTable.suw(2)) = CurveTweener.wsu(taperedCurve, taperedCurve2, IntTable.suw(2))(IntTable.suw(0))
            loftCurves2(IntTable.suw(4)) = taperedCurve2
            Dim loftB As Brep = LoftBuilder.wjy(loftCurves2, UnsetPointProvider.GetPoint(), UnsetPointProvider.GetPoint(), CType(IntTable.suw(1), LoftType), IntTable.suw(0) <> 0)(IntTable.suw(0))
            Dim joinParts1 As Brep() = New Brep(IntTable.suw(4) - 1) {}
            joinParts1(IntTable.suw(0)) = loftA
            joinParts1(IntTable.suw(2)) = loftB
            Dim openSolid As Brep = BrepJoiner.wes(joinParts1, IntTable.suz(16))(IntTable.suw(0))
            openSolid = BrepCapper.tnm(openSolid, IntTable.suz(21))

            ' closedSolid repeats the taper on closedProfile with the same pointC-based factors.
            ' Both solids therefore share one taper and differ only in their profile ends.
            Dim closedTaper As Curve = CurveConverter3.Duplicate(closedProfile)
            scale1 = (PointYReader2.GetY(pointC) + SingletonHolder520.teo(taperAngle) * depth / IntTable.suz(1)) / PointYReader2.GetY(pointC)
            scaleXform = PlaneFactory.Scale(PlaneFactory2.WorldXY(), scale1, IntTable.suz(21), IntTable.suz(21))
            scaledPoint = TransformedPoint.wdk(pointC, scaleXform)
            BrepEditor.Transform(closedTaper, scaleXform)
            SurfaceSetter.Translate(closedTaper, New Vector3d(IntTable.suz(13), IntTable.suz(13), -depth * IntTable.suz(28)))
            Dim closedTaper2 As Curve = CurveConverter3.Duplicate(closedTaper)
            scale2 = (PointYReader2.GetY(scaledPoint) + SingletonHolder520.teo(IntTable.suz(56) * taperFactor) * depth / IntTable.suz(1)) / PointYReader2.GetY(scaledPoint)
            scaleXform = PlaneFactory.Scale(PlaneFactory2.WorldXY(), scale2, IntTable.suz(21), IntTable.suz(21))
            BrepEditor.Transform(closedTaper2, scaleXform)
            SurfaceSetter.Translate(closedTaper2, New Vector3d(IntTable.suz(13), IntTable.suz(13), -depth / IntTable.suz(1) * IntTable.suz(56)))
            Dim loftCurves3 As Curve() = New Curve(IntTable.suw(1) - 1) {}
            loftCurves3(IntTable.suw(0)) = closedProfile
            loftCurves3(IntTable.suw(2)) = CurveTweener.wsu(closedProfile, closedTaper, IntTable.suw(2))(IntTable.suw(0))
            loftCurves3(IntTable.suw(4)) = closedTaper
            Dim loftC As Brep = LoftBuilder.wjy(loftCurves3, UnsetPointProvider.GetPoint(), UnsetPointProvider.GetPoint(), CType(IntTable.suw(1), LoftType), IntTable.suw(0) <> 0)(IntTable.suw(0))
            Dim loftCurves4 As Curve() = New Curve(IntTable.suw(1) - 1) {}
            loftCurves4(IntTable.suw(0)) = closedTaper
            loftCurves4(IntTable.suw(2)) = CurveTweener.wsu(closedTaper, closedTaper2, IntTable.suw(2))(IntTable.suw(0))
            loftCurves4(IntTable.suw(4)) = closedTaper2
            Dim loftD As Brep = LoftBuilder.wjy(loftCurves4, UnsetPointProvider.GetPoint(), UnsetPointProvider.GetPoint(), CType(IntTable.suw(1), LoftType), IntTable.suw(0) <> 0)(IntTable.suw(0))
            Dim joinParts2 As Brep() = New Brep(IntTable.suw(4) - 1) {}
            joinParts2(IntTable.suw(0)) = loftC
            joinParts2(IntTable.suw(2)) = loftD
            Dim closedSolid As Brep = BrepJoiner.wes(joinParts2, IntTable.suz(16))(IntTable.suw(0))
            closedSolid = BrepCapper.tnm(closedSolid, IntTable.suz(21))

            ' After it is moved with toLocal, cutPlane becomes the reference for laying out the
            ' upper and lower parts. Both halves split the same first face of one plane surface
            ' spanning suz(65) to suz(110) each way. One split line runs from OriginProvider.tom()
            ' toward the suz(110) edge in Y, the other toward the suz(65) edge.
            Dim cutPlane As Plane = CurveOptionFactory.uuv()
            Dim planeBrep As Brep = PlaneSurfaceFactory.wja(New PlaneSurface(cutPlane, New Interval(IntTable.suz(65), IntTable.suz(110)), New Interval(IntTable.suz(65), IntTable.suz(110))))
            Dim firstFace As BrepFace = FaceIndexer.tjy(FaceListReader.GetFaces(planeBrep), IntTable.suw(0))
            Dim splitHalfA As Brep = FaceSplitter.Split(firstFace, CurveConverter2.ToNurbsCurve(New Line(OriginProvider.tom(), New Point3d(IntTable.suz(13), IntTable.suz(110), IntTable.suz(13)))), IntTable.suw(2) <> 0)
            Dim secondFace As BrepFace = FaceIndexer.tjy(FaceListReader.GetFaces(planeBrep), IntTable.suw(0))
            Dim splitHalfB As Brep = FaceSplitter.Split(secondFace, CurveConverter2.ToNurbsCurve(New Line(OriginProvider.tom(), New Point3d(IntTable.suz(13), IntTable.suz(65), IntTable.suz(13)))), IntTable.suw(2) <> 0)

            ' The screw slot rectangle is placed relative to pointC with the hole X and Y offsets
            ' and HoleLengthReader.wta. When CurveAnalyzer.uzd is set, each corner's X is negated.
            ' The rectangle is then moved to r_Plane's origin, lowered by the hole depth and given
            ' the PlaneProviderA.wry() transform.
            Dim slotCorner1 As New Point3d(PointXReader2.GetX(pointC) - HoleOffsetXReader.wsw(currentDocument), PointYReader2.GetY(pointC) + HoleOffsetYReader.wsy(currentDocument), IntTable.suz(13))
            If CurveAnalyzer.uzd(currentDocument) Then slotCorner1 = New Point3d(-PointXReader2.GetX(slotCorner1), PointYReader2.GetY(slotCorner1), CoordinateZ.GetZ(slotCorner1))
            Dim slotCorner2 As New Point3d(PointXReader2.GetX(pointC) + HoleOffsetXReader.wsw(currentDocument), PointYReader2.GetY(pointC) + (HoleOffsetYReader.wsy(currentDocument) + HoleLengthReader.wta(currentDocument)), IntTable.suz(13))
            If CurveAnalyzer.uzd(currentDocument) Then slotCorner2 = New Point3d(-PointXReader2.GetX(slotCorner2), PointYReader2.GetY(slotCorner2), CoordinateZ.GetZ(slotCorner2))
            Dim slotCurve As NurbsCurve = RectangleCurveConverter.wtc(New Rectangle3d(PlaneFactory2.WorldXY(), slotCorner1, slotCorner2))
            SurfaceSetter.Translate(slotCurve, CurveFactory2.Subtract(PointFactory2.GetOrigin(r_Plane), OriginProvider.tom()))
            SurfaceSetter.Translate(slotCurve, New Vector3d(IntTable.suz(13), IntTable.suz(13), -HoleDepthReader.wte(currentDocument)))
            Dim slotMirror As Transform = ShellHolder017.vec(PlaneProviderA.wry())
            BrepEditor.Transform(slotCurve, slotMirror)

            ' screwPoint sits at the hole's Y offset plus the hole length divided by suz(1), at
            ' hole depth below r_Plane's origin. Its downward line gets the same transform as the
            ' slot and is carried into the model with toLocal so it can be intersected with the
            ' model breps.
            Dim screwPoint As New Point3d(PointXReader2.GetX(pointC) - HoleOffsetXReader.wsw(currentDocument), PointYReader2.GetY(pointC) + HoleOffsetYReader.wsy(currentDocument) + HoleLengthReader.wta(currentDocument) / IntTable.suz(1), CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) - HoleDepthReader.wte(currentDocument))
            If CurveAnalyzer.uzd(currentDocument) Then screwPoint = New Point3d(-PointXReader2.GetX(screwPoint), PointYReader2.GetY(screwPoint), CoordinateZ.GetZ(screwPoint))
            Dim screwLine As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(screwPoint, New Point3d(PointXReader2.GetX(screwPoint), PointYReader2.GetY(screwPoint), CoordinateZ.GetZ(screwPoint) - IntTable.suz(52))))
            BrepEditor.Transform(screwLine, slotMirror)
            BrepEditor.Transform(screwLine, toLocal)

            ' The screw probe follows the same reader choice and first-hit or lowest-hit rules as
            ' the axis probe.
            If If(IsSurfaceRepresentable.why(currentDocument), 1, 0) = IntTable.suw(0) Then
                If If(FlagSettingsReader.tkq(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) Then
                    CurveSplitter4.tzv(screwLine, BrepArrayConverter.ucv(currentDocument), IntTable.suz(16), Nothing, screwHits)
                Else
                    CurveSplitter4.tzv(screwLine, BrepConverter.ukn(mainElement), IntTable.suz(16), Nothing, screwHits)
                End If
                screwBottom = screwHits(IntTable.suw(0))
            Else
                If If(FlagSettingsReader.tkq(currentDocument), 1, 0) = IntTable.suw(0) Then
                    If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                        CurveSplitter4.tzv(screwLine, BrepReaderA.uwd(currentDocument), IntTable.suz(16), Nothing, screwHits)
                    Else
                        CurveSplitter4.tzv(screwLine, BrepReaderB.uzf(currentDocument), IntTable.suz(16), Nothing, screwHits)
                    End If
                Else
                    If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                        CurveSplitter4.tzv(screwLine, BrepReaderC.uzh(currentDocument), IntTable.suz(16), Nothing, screwHits)
                    Else
                        CurveSplitter4.tzv(screwLine, BrepReaderD.uzj(currentDocument), IntTable.suz(16), Nothing, screwHits)
                    End If
                End If
                Dim lowestScrewZ As Double = IntTable.suw(37)
                For Each screwHit As Point3d In screwHits
                    If CoordinateZ.GetZ(screwHit) < lowestScrewZ Then
                        lowestScrewZ = CoordinateZ.GetZ(screwHit)
                        screwBottom = New Point3d(screwHit)
                    End If
                Next
            End If

            ' screwDepth is the screw length less ScrewDepthReader.wtg, clamped at suz(13).
            ' screwCenter is taken that far along screwLine and mapped back with toWorld. A
            ' 30-long screw line and a wtg of 8 put screwCenter 22 along the line.
            Dim screwLength As Double = DistanceCalculator.Distance(PointReader.GetStartPoint(screwLine), screwBottom)
            Dim screwDepth As Double = screwLength - ScrewDepthReader.wtg(currentDocument)
            If screwDepth < IntTable.suz(13) Then screwDepth = IntTable.suz(13)
            Dim screwCenter As Point3d = CurveParameterPoint.ubd(screwLine, screwDepth)
            screwCenter = TransformedPoint.wdk(screwCenter, toWorld)
            ' The slot extrusion runs in Z by -screwLength + wtg - screwDiameter / suz(1) -
            ' suz(1). With a length of 30 and a wtg of 8, it reaches 22 plus the diameter term and
            ' suz(1) below the slot curve.
            Dim slotVector As New Vector3d(IntTable.suz(13), IntTable.suz(13), -screwLength + ScrewDepthReader.wtg(currentDocument) - ScrewDiameterReader.wti(currentDocument) / IntTable.suz(1) - IntTable.suz(1))
            Dim slotSolid As Brep = BrepSelector2.tju(SurfaceExtruder.tnk(slotCurve, slotVector))
            slotSolid = BrepCapper.tnm(slotSolid, IntTable.suz(16))
            ' Both holes are cylinders on the PlaneProviderA.wry() plane centred at their points,
            ' with height suz(51), or suz(0) when CurveAnalyzer.uzd is set. The second hole is
            ' moved in X by SecondHoleOffsetReader.wtk plus SecondHoleSpacingReader.wtm, toward
            ' smaller X unless uzd is set. Both holes are then carried into the model with
            ' toLocal.
            Dim screwCircle As New Circle(PlaneProviderA.wry(), screwCenter, ScrewDiameterReader.wti(currentDocument) / IntTable.suz(1))
            Dim xform As Transform = ShellHolder017.vec(PlaneProviderA.wry())
            Dim cylinderHeight As Double = IntTable.suz(51)
            If CurveAnalyzer.uzd(currentDocument) Then cylinderHeight = IntTable.suz(0)
            Dim screwHole As Brep = CylinderBrepFactory.tls(New Cylinder(screwCircle, cylinderHeight), IntTable.suw(2) <> 0, IntTable.suw(2) <> 0)
            Dim secondCenter As Point3d
            If If(CurveAnalyzer.uzd(currentDocument), 1, 0) = IntTable.suw(0) Then
                secondCenter = New Point3d(PointXReader2.GetX(screwCenter) - SecondHoleOffsetReader.wtk(currentDocument) - SecondHoleSpacingReader.wtm(currentDocument), PointYReader2.GetY(screwCenter), CoordinateZ.GetZ(screwCenter))
            Else
                secondCenter = New Point3d(PointXReader2.GetX(screwCenter) + SecondHoleOffsetReader.wtk(currentDocument) + SecondHoleSpacingReader.wtm(currentDocument), PointYReader2.GetY(screwCenter), CoordinateZ.GetZ(screwCenter))
            End If
            Dim secondCircle As New Circle(PlaneProviderA.wry(), secondCenter, SecondHoleDiameterReader.wto(currentDocument) / IntTable.suz(1))
            Dim secondHole As Brep = CylinderBrepFactory.tls(New Cylinder(secondCircle, cylinderHeight), IntTable.suw(2) <> 0, IntTable.suw(2) <> 0)
            BrepEditor.Transform(screwHole, toLocal)
            BrepEditor.Transform(secondHole, toLocal)

            ' The shells start from the profiles offset by minus the wall thickness. (suz(51),
            ' suz(13), suz(13)) serves as the side point, NullVectorSource.tjs() as the normal,
            ' and IntTable.suw(4) as the corner style. They are tapered with the same pointC-based
            ' factors as the solids, not factors from the offset curve.
            Dim offsetCurves As Curve() = CurveOffsetHelper.Offset(openProfile, New Point3d(IntTable.suz(51), IntTable.suz(13), IntTable.suz(13)), NullVectorSource.tjs(), -WallThicknessReader.wse(currentDocument), IntTable.suz(16), CType(IntTable.suw(4), CurveOffsetCornerStyle))
            Dim offsetOpen As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(offsetCurves)(IntTable.suw(0)))
            Dim offsetTaper As Curve = CurveConverter3.Duplicate(offsetOpen)
            scale1 = (PointYReader2.GetY(pointC) + SingletonHolder520.teo(taperAngle) * depth / IntTable.suz(1)) / PointYReader2.GetY(pointC)
            scaleXform = PlaneFactory.Scale(PlaneFactory2.WorldXY(), scale1, IntTable.suz(21), IntTable.suz(21))
            scaledPoint = TransformedPoint.wdk(pointC, scaleXform)
            BrepEditor.Transform(offsetTaper, scaleXform)
            SurfaceSetter.Translate(offsetTaper, New Vector3d(IntTable.suz(13), IntTable.suz(13), -depth * IntTable.suz(28)))
            Dim offsetTaper2 As Curve = CurveConverter3.Duplicate(offsetTaper)
            scale2 = (PointYReader2.GetY(scaledPoint) + SingletonHolder520.teo(IntTable.suz(56) * taperFactor) * depth / IntTable.suz(1)) / PointYReader2.GetY(scaledPoint)
            scaleXform = PlaneFactory.Scale(PlaneFactory2.WorldXY(), scale2, IntTable.suz(21), IntTable.suz(21))
            BrepEditor.Transform(offsetTaper2, scaleXform)
            SurfaceSetter.Translate(offsetTaper2, New Vector3d(IntTable.suz(13), IntTable.suz(13), -depth / IntTable.suz(1) * IntTable.suz(56)))
            Dim loftCurves5 As Curve() = New Curve(IntTable.suw(1) - 1) {}
            loftCurves5(IntTable.suw(0)) = offsetOpen
            loftCurves5(IntTable.suw(2)) = CurveTweener.wsu(offsetOpen, offsetTaper, IntTable.suw(2))(IntTable.suw(0))
            loftCurves5(IntTable.suw(4)) = offsetTaper
            loftA = LoftBuilder.wjy(loftCurves5, UnsetPointProvider.GetPoint(), UnsetPointProvider.GetPoint(), CType(IntTable.suw(1), LoftType), IntTable.suw(0) <> 0)(IntTable.suw(0))
            Dim loftCurves6 As Curve() = New Curve(IntTable.suw(1) - 1) {}
            loftCurves6(IntTable.suw(0)) = offsetTaper
            loftCurves6(IntTable.suw(2)) = CurveTweener.wsu(offsetTaper, offsetTaper2, IntTable.suw(2))(IntTable.suw(0))
            loftCurves6(IntTable.suw(4)) = offsetTaper2
            loftB = LoftBuilder.wjy(loftCurves6, UnsetPointProvider.GetPoint(), UnsetPointProvider.GetPoint(), CType(IntTable.suw(1), LoftType), IntTable.suw(0) <> 0)(IntTable.suw(0))
            Dim joinParts3 As Brep() = New Brep(IntTable.suw(4) - 1) {}
            joinParts3(IntTable.suw(0)) = loftA
            joinParts3(IntTable.suw(2)) = loftB
            Dim openShell As Brep = BrepJoiner.wes(joinParts3, IntTable.suz(16))(IntTable.suw(0))
            openShell = BrepCapper.tnm(openShell, IntTable.suz(21))

            Dim offsetCurves2 As Curve() = CurveOffsetHelper.Offset(closedProfile, New Point3d(IntTable.suz(51), IntTable.suz(13), IntTable.suz(13)), NullVectorSource.tjs(), -WallThicknessReader.wse(currentDocument), IntTable.suz(16), CType(IntTable.suw(4), CurveOffsetCornerStyle))
            Dim offsetClosed As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(offsetCurves2)(IntTable.suw(0)))
            Dim closedOffsetTaper As Curve = CurveConverter3.Duplicate(offsetClosed)
            scale1 = (PointYReader2.GetY(pointC) + SingletonHolder520.teo(taperAngle) * depth / IntTable.suz(1)) / PointYReader2.GetY(pointC)
            scaleXform = PlaneFactory.Scale(PlaneFactory2.WorldXY(), scale1, IntTable.suz(21), IntTable.suz(21))
            scaledPoint = TransformedPoint.wdk(pointC, scaleXform)
            BrepEditor.Transform(closedOffsetTaper, scaleXform)
            SurfaceSetter.Translate(closedOffsetTaper, New Vector3d(IntTable.suz(13), IntTable.suz(13), -depth * IntTable.suz(28)))
            Dim closedOffsetTaper2 As Curve = CurveConverter3.Duplicate(closedOffsetTaper)
            scale2 = (PointYReader2.GetY(scaledPoint) + SingletonHolder520.teo(IntTable.suz(56) * taperFactor) * depth / IntTable.suz(1)) / PointYReader2.GetY(scaledPoint)
            scaleXform = PlaneFactory.Scale(PlaneFactory2.WorldXY(), scale2, IntTable.suz(21), IntTable.suz(21))
            BrepEditor.Transform(closedOffsetTaper2, scaleXform)
            SurfaceSetter.Translate(closedOffsetTaper2, New Vector3d(IntTable.suz(13), IntTable.suz(13), -depth / IntTable.suz(1) * IntTable.suz(56)))
            Dim loftCurves7 As Curve() = New Curve(IntTable.suw(1) - 1) {}
            loftCurves7(IntTable.suw(0)) = offsetClosed
            loftCurves7(IntTable.suw(2)) = CurveTweener.wsu(offsetClosed, closedOffsetTaper, IntTable.suw(2))(IntTable.suw(0))
            loftCurves7(IntTable.suw(4)) = closedOffsetTaper
            loftC = LoftBuilder.wjy(loftCurves7, UnsetPointProvider.GetPoint(), UnsetPointProvider.GetPoint(), CType(IntTable.suw(1), LoftType), IntTable.suw(0) <> 0)(IntTable.suw(0))
            Dim loftCurves8 As Curve() = New Curve(IntTable.suw(1) - 1) {}
            loftCurves8(IntTable.suw(0)) = closedOffsetTaper
            loftCurves8(IntTable.suw(2)) = CurveTweener.wsu(closedOffsetTaper, closedOffsetTaper2, IntTable.suw(2))(IntTable.suw(0))
            loftCurves8(IntTable.suw(4)) = closedOffsetTaper2
            loftD = LoftBuilder.wjy(loftCurves8, UnsetPointProvider.GetPoint(), UnsetPointProvider.GetPoint(), CType(IntTable.suw(1), LoftType), IntTable.suw(0) <> 0)(IntTable.suw(0))
            Dim joinParts4 As Brep() = New Brep(IntTable.suw(4) - 1) {}
            joinParts4(IntTable.suw(0)) = loftC
            joinParts4(IntTable.suw(2)) = loftD
            Dim closedShell As Brep = BrepJoiner.wes(joinParts4, IntTable.suz(16))(IntTable.suw(0))
            closedShell = BrepCapper.tnm(closedShell, IntTable.suz(21))

            Dim pinSolid As Brep
            ' Single-sided joints extrude the pin circle by the integer-derived extrudeLength
            ' term, and double-sided ones by suz(114). Both are capped and raised by suz(53). The
            ' pin sits at Y = innerOffset; the outlet, built next, sits at Y = -outerOffset with
            ' radius SecondPinRadiusReader.wts.
            If If(DoubleSidedFlag.wrm(currentDocument), 1, 0) = IntTable.suw(0) Then
                Dim pinCenter As New Point3d(IntTable.suz(13), innerOffset, CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) + IntTable.suz(53))
                Dim pinCurve As NurbsCurve = CircleCurveConverter.ToNurbs(New Circle(pinCenter, PinRadiusReader.wtq(currentDocument)))
                pinSolid = BrepSelector2.tju(SurfaceExtruder.tnk(pinCurve, New Vector3d(IntTable.suz(13), IntTable.suz(13), CDbl(IntTable.suw(0) - extrudeLength - IntTable.suw(11)))))
                pinSolid = BrepCapper.tnm(pinSolid, IntTable.suz(21))
                SurfaceSetter.Translate(pinSolid, New Vector3d(IntTable.suz(13), IntTable.suz(13), IntTable.suz(53)))
            Else
                Dim pinCenter As New Point3d(IntTable.suz(13), innerOffset, CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) + IntTable.suz(53))
                Dim pinCurve As NurbsCurve = CircleCurveConverter.ToNurbs(New Circle(pinCenter, PinRadiusReader.wtq(currentDocument)))
                pinSolid = BrepSelector2.tju(SurfaceExtruder.tnk(pinCurve, New Vector3d(IntTable.suz(13), IntTable.suz(13), IntTable.suz(114))))
                pinSolid = BrepCapper.tnm(pinSolid, IntTable.suz(21))
                SurfaceSetter.Translate(pinSolid, New Vector3d(IntTable.suz(13), IntTable.suz(13), IntTable.suz(53)))
            End If

            Dim outletCenter As New Point3d(IntTable.suz(13), -outerOffset, CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) + IntTable.suz(53))
            Dim outletCurve As NurbsCurve = CircleCurveConverter.ToNurbs(New Circle(outletCenter, SecondPinRadiusReader.wts(currentDocument)))
            Dim outletSolid As Brep = BrepSelector2.tju(SurfaceExtruder.tnk(outletCurve, New Vector3d(IntTable.suz(13), IntTable.suz(13), CDbl(IntTable.suw(0) - extrudeLength - IntTable.suw(11)))))
            outletSolid = BrepCapper.tnm(outletSolid, IntTable.suz(21))
            SurfaceSetter.Translate(outletSolid, New Vector3d(IntTable.suz(13), IntTable.suz(13), IntTable.suz(53)))

            ' The wedge outline is a five-edge loop at the r_Plane origin Z less baseHeight and
            ' baseOffset. Two sides sit at X equal to plus and minus the joint width divided by
            ' suz(1), two edges meet at a tip wedgeWidth before innerOffset, and a back edge
            ' closes the loop. It is shifted by -baseShift in Y, extruded by baseHeight plus
            ' suz(0), and raised by suz(51).
            Dim wedgeWidth As Double = IntTable.suz(109) * JointWidthReader.wrq(currentDocument)
            Dim leftEdge As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(New Point3d(-JointWidthReader.wrq(currentDocument) / IntTable.suz(1), innerOffset - wedgeWidth / IntTable.suz(1), CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) - baseHeight - baseOffset), New Point3d(-JointWidthReader.wrq(currentDocument) / IntTable.suz(1), outerOffset * vol + IntTable.suz(0), CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) - baseHeight - baseOffset)))
            Dim rightEdge As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(New Point3d(JointWidthReader.wrq(currentDocument) / IntTable.suz(1), innerOffset - wedgeWidth / IntTable.suz(1), CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) - baseHeight - baseOffset), New Point3d(JointWidthReader.wrq(currentDocument) / IntTable.suz(1), outerOffset * vol + IntTable.suz(0), CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) - baseHeight - baseOffset)))
            Dim tipPoint As New Point3d(IntTable.suz(13), innerOffset - wedgeWidth, CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) - baseHeight - baseOffset)
            Dim tipEdge1 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(PointReader.GetStartPoint(leftEdge), tipPoint))
            Dim tipEdge2 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(PointReader.GetStartPoint(rightEdge), tipPoint))
            Dim backEdge As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(AnchorPointReader.GetEndPoint(rightEdge), AnchorPointReader.GetEndPoint(leftEdge)))
            Dim wedgeParts As Curve() = New Curve(IntTable.suw(6) - 1) {}
            wedgeParts(IntTable.suw(0)) = leftEdge
            wedgeParts(IntTable.suw(2)) = rightEdge
            wedgeParts(IntTable.suw(4)) = tipEdge1
            wedgeParts(IntTable.suw(1)) = tipEdge2
            wedgeParts(IntTable.suw(5)) = backEdge
            Dim wedgeCurve As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.uvh(wedgeParts)(IntTable.suw(0)))
            SurfaceSetter.Translate(wedgeCurve, New Vector3d(IntTable.suz(13), -baseShift, IntTable.suz(13)))
            Dim wedge As Brep = BrepSelector2.tju(CurveExtruder.wtu(wedgeCurve, baseHeight + IntTable.suz(0), IntTable.suw(2) <> 0))
            SurfaceSetter.Translate(wedge, New Vector3d(IntTable.suz(13), IntTable.suz(13), IntTable.suz(51)))
            ' A box anchored at tipPoint is turned by suz(115) about DefaultPlaneFactory.upf()
            ' through tipPoint. It is then subtracted from the wedge, removing material near the
            ' tip.
            Dim wedgePlane As New Plane(tipPoint, NullVectorSource.tjs())
            Dim wedgeBox As Brep = BoxBrepConverter.ToBrep(New Box(wedgePlane, New Interval(IntTable.suz(51), IntTable.suz(0)), New Interval(IntTable.suz(13), IntTable.suz(0)), New Interval(IntTable.suz(51), IntTable.suz(13))))
            BrepRotator.Rotate(wedgeBox, IntTable.suz(115), DefaultPlaneFactory.upf(), tipPoint)
            Dim cutters As List(Of Brep) = BrepListFactory.usj()
            BrepListAdder.usr(cutters, wedgeBox)
            wedge = BooleanDifference.wmi(doc, wedge, cutters, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)

            ' closedShell's cutters depend on the mode. Normally they are the pin, outlet and
            ' wedge, plus the screw slot for single-sided joints. In AlternateModeFlag mode they
            ' are only the outlet and its copy under the CurveOptionFactory.uuv() transform. This
            ' Boolean runs while closedShell is still in profile space, so every cutter here is
            ' built there too.
            cutters = BrepListFactory.usj()
            If If(AlternateModeFlag.wtw(currentDocument), 1, 0) = IntTable.suw(0) Then
                BrepListAdder.usr(cutters, pinSolid)
                BrepListAdder.usr(cutters, outletSolid)
                BrepListAdder.usr(cutters, wedge)
                If If(DoubleSidedFlag.wrm(currentDocument), 1, 0) = IntTable.suw(0) Then BrepListAdder.usr(cutters, slotSolid)
            Else
                BrepListAdder.usr(cutters, outletSolid)
                Dim mirroredOutlet As Brep = BrepDuplicator.Duplicate(outletSolid)
                Dim outletMirror As Transform = ShellHolder017.vec(CurveOptionFactory.uuv())
                BrepEditor.Transform(mirroredOutlet, outletMirror)
                BrepListAdder.usr(cutters, mirroredOutlet)
            End If
            closedShell = BooleanDifference.wmi(doc, closedShell, cutters, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)

            ' Model-space copies are made with toLocal, and the profile-space originals stay as
            ' they are. splitHalfA, splitHalfB and cutPlane are moved in place, so from here on
            ' cutPlane describes the cut in the model.
            Dim openSolidCopy As Brep = BrepDuplicator.Duplicate(openSolid)
            BrepEditor.Transform(openSolidCopy, toLocal)
            Dim closedSolidCopy As Brep = BrepDuplicator.Duplicate(closedSolid)
            BrepEditor.Transform(closedSolidCopy, toLocal)
            Dim openShellCopy As Brep = BrepDuplicator.Duplicate(openShell)
            BrepEditor.Transform(openShellCopy, toLocal)
            Dim closedShellCopy As Brep = BrepDuplicator.Duplicate(closedShell)
            BrepEditor.Transform(closedShellCopy, toLocal)
            BrepEditor.Transform(splitHalfA, toLocal)
            BrepEditor.Transform(splitHalfB, toLocal)
            PlaneTransformer.wdi(cutPlane, toLocal)

            ' The first block's profile is an arc from suz(13) to suz(31) radians on a circle of
            ' firstRadius around arcCenter, with CurveOffsetter.tmw applied. Two legs drop suz(64)
            ' in Y from the arc's ends, and a base joins them. The block is extruded by
            ' firstHeight and shifted by ProfileShiftReader.wty in Y.
            Dim arcCenter As New Point3d(IntTable.suz(13), innerOffset, CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)))
            Dim arcCircle As New Circle(arcCenter, firstRadius)
            Dim arcCurve As NurbsCurve = ArcBuilder.ToNurbsCurve(New Arc(arcCircle, New Interval(IntTable.suz(13), IntTable.suz(31))))
            arcCurve = CurveOffsetter.tmw(arcCurve, IntTable.suw(16), IntTable.suw(1), IntTable.suw(2) <> 0)
            Dim arcLeg1 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(AnchorPointReader.GetEndPoint(arcCurve), New Point3d(PointXReader2.GetX(AnchorPointReader.GetEndPoint(arcCurve)), PointYReader2.GetY(AnchorPointReader.GetEndPoint(arcCurve)) - IntTable.suz(64), CoordinateZ.GetZ(AnchorPointReader.GetEndPoint(arcCurve)))))
            Dim arcLeg2 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(PointReader.GetStartPoint(arcCurve), New Point3d(PointXReader2.GetX(PointReader.GetStartPoint(arcCurve)), PointYReader2.GetY(PointReader.GetStartPoint(arcCurve)) - IntTable.suz(64), CoordinateZ.GetZ(PointReader.GetStartPoint(arcCurve)))))
            Dim arcBase As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(AnchorPointReader.GetEndPoint(arcLeg1), AnchorPointReader.GetEndPoint(arcLeg2)))
            Dim firstParts As Curve() = New Curve(IntTable.suw(5) - 1) {}
            firstParts(IntTable.suw(0)) = arcCurve
            firstParts(IntTable.suw(2)) = arcLeg1
            firstParts(IntTable.suw(4)) = arcLeg2
            firstParts(IntTable.suw(1)) = arcBase
            Dim firstProfile As Curve = CurveArrayFactory.wfa(firstParts, IntTable.suz(16))(IntTable.suw(0))
            Dim firstBlock As Brep = BrepSelector2.tju(CurveExtruder.wtu(firstProfile, firstHeight, IntTable.suw(2) <> 0))
            SurfaceSetter.Translate(firstBlock, New Vector3d(IntTable.suz(13), ProfileShiftReader.wty(currentDocument), IntTable.suz(13)))
            Dim firstBlockCopy As Brep = BrepDuplicator.Duplicate(firstBlock)
            BrepEditor.Transform(firstBlockCopy, toLocal)

            ' baseCenter has the same coordinates as arcCenter, which baseCircle uses. The
            ' cylinder of height suz(20) therefore shares the first block's center before it is
            ' raised by suz(65).
            Dim baseCenter As New Point3d(IntTable.suz(13), innerOffset, CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)))
            Dim baseCircle As New Circle(arcCenter, firstRadius)
            Dim baseCylinder As New Cylinder(baseCircle, IntTable.suz(20))
            Dim baseBlock As Brep = CylinderBrepFactory.tls(baseCylinder, IntTable.suw(2) <> 0, IntTable.suw(2) <> 0)
            SurfaceSetter.Translate(baseBlock, New Vector3d(IntTable.suz(13), IntTable.suz(13), IntTable.suz(65)))
            Dim baseBlockCopy As Brep = BrepDuplicator.Duplicate(baseBlock)
            BrepEditor.Transform(baseBlockCopy, toLocal)

            ' The slot block sits on top of the first block, at Z raised by firstHeight. Its
            ' rectangle is SlotWidthReader.wua wide in X, starts wua / suz(1) plus
            ' SlotOffsetReader.wuc beyond innerOffset in Y, and runs back by suz(0). It is
            ' extruded by the layer A height and, unlike the arc blocks, gets no ProfileShift.
            Dim slotBase As New Point3d(IntTable.suz(13), innerOffset, CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) + firstHeight)
            Dim slotPoint1 As New Point3d(PointXReader2.GetX(slotBase) - SlotWidthReader.wua(currentDocument) / IntTable.suz(1), PointYReader2.GetY(slotBase) + SlotWidthReader.wua(currentDocument) / IntTable.suz(1) + SlotOffsetReader.wuc(currentDocument), CoordinateZ.GetZ(slotBase))
            Dim slotPoint2 As New Point3d(PointXReader2.GetX(slotBase) + SlotWidthReader.wua(currentDocument) / IntTable.suz(1), PointYReader2.GetY(slotBase) + SlotWidthReader.wua(currentDocument) / IntTable.suz(1) + SlotOffsetReader.wuc(currentDocument), CoordinateZ.GetZ(slotBase))
            Dim slotPoint3 As New Point3d(PointXReader2.GetX(slotPoint1), PointYReader2.GetY(slotPoint1) - IntTable.suz(0), CoordinateZ.GetZ(slotPoint1))
            Dim slotPoint4 As New Point3d(PointXReader2.GetX(slotPoint2), PointYReader2.GetY(slotPoint2) - IntTable.suz(0), CoordinateZ.GetZ(slotPoint2))
            Dim slotEdge1 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(slotPoint1, slotPoint2))
            Dim slotEdge2 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(slotPoint1, slotPoint3))
            Dim slotEdge3 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(slotPoint2, slotPoint4))
            Dim slotEdge4 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(slotPoint3, slotPoint4))
            Dim slotParts As Curve() = New Curve(IntTable.suw(5) - 1) {}
            slotParts(IntTable.suw(0)) = slotEdge1
            slotParts(IntTable.suw(2)) = slotEdge2
            slotParts(IntTable.suw(4)) = slotEdge3
            slotParts(IntTable.suw(1)) = slotEdge4
            Dim slotProfile As Curve = CurveArrayFactory.wfa(slotParts, IntTable.suz(16))(IntTable.suw(0))
            Dim slotBlock As Brep = BrepSelector2.tju(CurveExtruder.wtu(slotProfile, LayerHeightReaderA.wsg(currentDocument), IntTable.suw(2) <> 0))
            Dim slotBlockCopy As Brep = BrepDuplicator.Duplicate(slotBlock)
            BrepEditor.Transform(slotBlockCopy, toLocal)

            ' The second and third blocks repeat the arc-and-legs profile at the next Z levels:
            ' firstHeight plus layer A, then plus secondHeight. Their radii are secondRadius and
            ' TopRadiusReader.wue, and their heights are secondHeight and layer B, terms that also
            ' appear in totalHeight.
            Dim secondArcCenter As New Point3d(IntTable.suz(13), innerOffset, CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) + firstHeight + LayerHeightReaderA.wsg(currentDocument))
            Dim secondArcCircle As New Circle(secondArcCenter, secondRadius)
            Dim secondArc As NurbsCurve = ArcBuilder.ToNurbsCurve(New Arc(secondArcCircle, New Interval(IntTable.suz(13), IntTable.suz(31))))
            Dim secondLeg1 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(AnchorPointReader.GetEndPoint(secondArc), New Point3d(PointXReader2.GetX(AnchorPointReader.GetEndPoint(secondArc)), PointYReader2.GetY(AnchorPointReader.GetEndPoint(secondArc)) - IntTable.suz(64), CoordinateZ.GetZ(AnchorPointReader.GetEndPoint(secondArc)))))
            Dim secondLeg2 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(PointReader.GetStartPoint(secondArc), New Point3d(PointXReader2.GetX(PointReader.GetStartPoint(secondArc)), PointYReader2.GetY(PointReader.GetStartPoint(secondArc)) - IntTable.suz(64), CoordinateZ.GetZ(PointReader.GetStartPoint(secondArc)))))
            Dim secondBase As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(AnchorPointReader.GetEndPoint(secondLeg1), AnchorPointReader.GetEndPoint(secondLeg2)))
            Dim secondParts As Curve() = New Curve(IntTable.suw(5) - 1) {}
            secondParts(IntTable.suw(0)) = secondArc
            secondParts(IntTable.suw(2)) = secondLeg1
            secondParts(IntTable.suw(4)) = secondLeg2
            secondParts(IntTable.suw(1)) = secondBase
            Dim secondProfile As Curve = CurveArrayFactory.wfa(secondParts, IntTable.suz(16))(IntTable.suw(0))
            Dim secondBlock As Brep = BrepSelector2.tju(CurveExtruder.wtu(secondProfile, secondHeight, IntTable.suw(2) <> 0))
            SurfaceSetter.Translate(secondBlock, New Vector3d(IntTable.suz(13), ProfileShiftReader.wty(currentDocument), IntTable.suz(13)))
            Dim secondBlockCopy As Brep = BrepDuplicator.Duplicate(secondBlock)
            BrepEditor.Transform(secondBlockCopy, toLocal)

            Dim thirdArcCenter As New Point3d(IntTable.suz(13), innerOffset, CoordinateZ.GetZ(PointFactory2.GetOrigin(r_Plane)) + firstHeight + LayerHeightReaderA.wsg(currentDocument) + secondHeight)
            Dim thirdArcCircle As New Circle(thirdArcCenter, TopRadiusReader.wue(currentDocument))
            Dim thirdArc As NurbsCurve = ArcBuilder.ToNurbsCurve(New Arc(thirdArcCircle, New Interval(IntTable.suz(13), IntTable.suz(31))))
            Dim thirdLeg1 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(AnchorPointReader.GetEndPoint(thirdArc), New Point3d(PointXReader2.GetX(AnchorPointReader.GetEndPoint(thirdArc)), PointYReader2.GetY(AnchorPointReader.GetEndPoint(thirdArc)) - IntTable.suz(64), CoordinateZ.GetZ(AnchorPointReader.GetEndPoint(thirdArc)))))
            Dim thirdLeg2 As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(PointReader.GetStartPoint(thirdArc), New Point3d(PointXReader2.GetX(PointReader.GetStartPoint(thirdArc)), PointYReader2.GetY(PointReader.GetStartPoint(thirdArc)) - IntTable.suz(64), CoordinateZ.GetZ(PointReader.GetStartPoint(thirdArc)))))
            Dim thirdBase As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(AnchorPointReader.GetEndPoint(thirdLeg1), AnchorPointReader.GetEndPoint(thirdLeg2)))
            Dim thirdParts As Curve() = New Curve(IntTable.suw(5) - 1) {}
            thirdParts(IntTable.suw(0)) = thirdArc
            thirdParts(IntTable.suw(2)) = thirdLeg1
            thirdParts(IntTable.suw(4)) = thirdLeg2
            thirdParts(IntTable.suw(1)) = thirdBase
            Dim thirdProfile As Curve = CurveArrayFactory.wfa(thirdParts, IntTable.suz(16))(IntTable.suw(0))
            Dim thirdBlock As Brep = BrepSelector2.tju(CurveExtruder.wtu(thirdProfile, LayerHeightReaderB.wsi(currentDocument), IntTable.suw(2) <> 0))
            SurfaceSetter.Translate(thirdBlock, New Vector3d(IntTable.suz(13), ProfileShiftReader.wty(currentDocument), IntTable.suz(13)))
            Dim thirdBlockCopy As Brep = BrepDuplicator.Duplicate(thirdBlock)
            BrepEditor.Transform(thirdBlockCopy, toLocal)
            Dim thirdProfileCopy As Curve = CurveConverter3.Duplicate(thirdProfile)
            BrepEditor.Transform(thirdProfileCopy, toLocal)

            ' The rail hole is built directly in model space from basePoint and jointPlane, so it
            ' gets no toLocal. Its center is -outerOffset along ufd(jointPlane) and the
            ' block-stack height along the plane's Y axis, and its axis follows that Y axis. Its
            ' radius is holeRadius, or secondRadius for double-sided joints.
            Dim holeCenter As Point3d = MidpointCalculator.Add(basePoint, VectorScaler3.ubx(-outerOffset, FrameVectorCalc.ufd(jointPlane)))
            holeCenter = MidpointCalculator.Add(holeCenter, VectorScaler3.ubx(firstHeight + LayerHeightReaderA.wsg(currentDocument) + secondHeight + LayerHeightReaderB.wsi(currentDocument), NormalCalc.GetYAxis(jointPlane)))
            Dim holePlane As New Plane(holeCenter, NormalCalc.GetYAxis(jointPlane))
            Dim holeCircle As New Circle(holePlane, holeRadius)
            If DoubleSidedFlag.wrm(currentDocument) Then holeCircle = New Circle(holePlane, secondRadius)
            Dim railHole As Brep = CylinderBrepFactory.tls(New Cylinder(holeCircle, IntTable.suz(20)), IntTable.suw(2) <> 0, IntTable.suw(2) <> 0)
            SurfaceSetter.Translate(railHole, VectorScaler3.ubx(IntTable.suz(65), NormalCalc.GetYAxis(jointPlane)))

            ' The pin hole lies innerOffset along ufd(jointPlane) from basePoint, raised by
            ' suz(51) along the plane's Y axis, with radius pinRadius and height suz(52). The
            ' outlet hole starts from the lifted plane origin, moved by outerOffset and pinOffset,
            ' with radius pinHoleRadius.
            holeCenter = MidpointCalculator.Add(basePoint, VectorScaler3.ubx(innerOffset, FrameVectorCalc.ufd(jointPlane)))
            xform = TransformFactory.Translation(VectorScaler3.ubx(IntTable.suz(51), NormalCalc.GetYAxis(jointPlane)))
            holeCenter = TransformedPoint.wdk(holeCenter, xform)
            holePlane = New Plane(holeCenter, NormalCalc.GetYAxis(jointPlane))
            holeCircle = New Circle(holePlane, pinRadius)
            Dim pinHole As Brep = CylinderBrepFactory.tls(New Cylinder(holeCircle, IntTable.suz(52)), IntTable.suw(2) <> 0, IntTable.suw(2) <> 0)

            holeCenter = MidpointCalculator.Add(PointFactory2.GetOrigin(jointPlane), VectorScaler3.ubx(outerOffset, FrameVectorCalc.ufd(jointPlane)))
            holeCenter = MidpointCalculator.Add(holeCenter, VectorScaler3.ubx(pinOffset, NormalCalc.GetYAxis(jointPlane)))
            holePlane = New Plane(holeCenter, NormalCalc.GetYAxis(jointPlane))
            holeCircle = New Circle(holePlane, pinHoleRadius)
            Dim outletHole As Brep = CylinderBrepFactory.tls(New Cylinder(holeCircle, IntTable.suz(0)), IntTable.suw(2) <> 0, IntTable.suw(2) <> 0)

            ' The marker hole is built only when MarkerFlag.wlk is set. Its center starts at the
            ' point at the marker line's length divided by suz(1), with the line running from the
            ' end of CurveOwnerLookup.tjg's curve to MarkerPointReader.Read. It then adds
            ' (suz(13), suz(13), suz(80)) after VectorMath.wkk is called on that vector with
            ' CurveLengthProvider.tkg and UnitVectorProvider.tki(). The cylinder lies on the
            ' CurveOptionFactory.uuv() plane and is moved by suz(82) in Y.
            If MarkerFlag.wlk(currentDocument) Then
                Dim markerLine As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(AnchorPointReader.GetEndPoint(CurveOwnerLookup.tjg(currentDocument)), MarkerPointReader.Read(currentDocument)))
                Dim markerMid As Point3d = CurveParameterPoint.ubd(markerLine, CurveLengthCalculator.GetLength(markerLine) / IntTable.suz(1))
                Dim markerOffset As New Vector3d(IntTable.suz(13), IntTable.suz(13), IntTable.suz(80))
                VectorMath.wkk(markerOffset, CurveLengthProvider.tkg(currentDocument), UnitVectorProvider.tki())
                Dim markerCenter As Point3d = MidpointCalculator.Add(markerMid, markerOffset)
                Dim markerCircle As New Circle(CurveOptionFactory.uuv(), markerCenter, IntTable.suz(81))
                markerHole = CylinderBrepFactory.tls(New Cylinder(markerCircle, IntTable.suz(0)), IntTable.suw(2) <> 0, IntTable.suw(2) <> 0)
                SurfaceSetter.Translate(markerHole, New Vector3d(IntTable.suz(13), IntTable.suz(82), IntTable.suz(13)))
            End If

            ' The upper part's cutters depend on the mode. Normal single-sided joints use
            ' splitHalfB, the open solid, all four blocks, both screw holes, the rail hole and the
            ' marker hole. Normal double-sided joints use splitHalfB, the open solid, the base
            ' cylinder, the rail hole and the marker hole. AlternateModeFlag mode uses splitHalfB,
            ' the open solid, and copies of the pin and outlet holes transformed by
            ' ShellHolder017.vec(jointPlane).
            cutters = BrepListFactory.usj()
            If If(AlternateModeFlag.wtw(currentDocument), 1, 0) = IntTable.suw(0) Then
                If If(DoubleSidedFlag.wrm(currentDocument), 1, 0) = IntTable.suw(0) Then
                    BrepListAdder.usr(cutters, splitHalfB)
                    BrepListAdder.usr(cutters, openSolidCopy)
                    BrepListAdder.usr(cutters, secondBlockCopy)
                    BrepListAdder.usr(cutters, firstBlockCopy)
                    BrepListAdder.usr(cutters, slotBlockCopy)
                    BrepListAdder.usr(cutters, thirdBlockCopy)
                    BrepListAdder.usr(cutters, screwHole)
                    BrepListAdder.usr(cutters, secondHole)
                    BrepListAdder.usr(cutters, railHole)
                    BrepListAdder.usr(cutters, markerHole)
                Else
                    BrepListAdder.usr(cutters, splitHalfB)
                    BrepListAdder.usr(cutters, openSolidCopy)
                    BrepListAdder.usr(cutters, baseBlockCopy)
                    BrepListAdder.usr(cutters, railHole)
                    BrepListAdder.usr(cutters, markerHole)
                End If
            Else
                BrepListAdder.usr(cutters, splitHalfB)
                BrepListAdder.usr(cutters, openSolidCopy)
                Dim pinHoleCopy As Brep = BrepDuplicator.Duplicate(pinHole)
                Dim outletHoleCopy As Brep = BrepDuplicator.Duplicate(outletHole)
                Dim planeXform As Transform = ShellHolder017.vec(jointPlane)
                BrepEditor.Transform(pinHoleCopy, planeXform)
                BrepEditor.Transform(outletHoleCopy, planeXform)
                BrepListAdder.usr(cutters, pinHoleCopy)
                BrepListAdder.usr(cutters, outletHoleCopy)
            End If

            Dim upperPart As Brep
            ' upperPart is the model brep chosen by the usual tkq/tje mapping minus the selected
            ' cutters.
            If If(FlagSettingsReader.tkq(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) Then
                If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                    upperPart = BooleanDifference.wmi(doc, BrepReaderA.uwd(currentDocument), cutters, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                Else
                    upperPart = BooleanDifference.wmi(doc, BrepReaderB.uzf(currentDocument), cutters, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                End If
            Else
                If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                    upperPart = BooleanDifference.wmi(doc, BrepReaderC.uzh(currentDocument), cutters, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                Else
                    upperPart = BooleanDifference.wmi(doc, BrepReaderD.uzj(currentDocument), cutters, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                End If
            End If

            ' For double-sided joints, the part of the slot block that lies inside both splitHalfB
            ' and the base cylinder is joined onto upperPart.
            If DoubleSidedFlag.wrm(currentDocument) Then
                Dim slotInsert As Brep = BrepIntersector.tko(doc, slotBlockCopy, splitHalfB, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                Dim baseInsert As Brep = BrepIntersector.tko(doc, slotInsert, baseBlockCopy, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                upperPart = BrepUnionizer.wli(doc, upperPart, baseInsert)
            End If

            ' lowerPart is cut from the same model brep as upperPart, using splitHalfA in place of
            ' splitHalfB, the open solid, and the pin and outlet holes as built in model space.
            cutters = BrepListFactory.usj()
            BrepListAdder.usr(cutters, splitHalfA)
            BrepListAdder.usr(cutters, openSolidCopy)
            BrepListAdder.usr(cutters, pinHole)
            BrepListAdder.usr(cutters, outletHole)
            Dim lowerPart As Brep
            If If(FlagSettingsReader.tkq(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) Then
                If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                    lowerPart = BooleanDifference.wmi(doc, BrepReaderA.uwd(currentDocument), cutters, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                Else
                    lowerPart = BooleanDifference.wmi(doc, BrepReaderB.uzf(currentDocument), cutters, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                End If
            Else
                If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                    lowerPart = BooleanDifference.wmi(doc, BrepReaderC.uzh(currentDocument), cutters, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                Else
                    lowerPart = BooleanDifference.wmi(doc, BrepReaderD.uzj(currentDocument), cutters, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                End If
            End If

            If If(FlagSettingsReader.tkq(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) Then
                If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                    ' The model brep is the first operand for the shell and the second for the
                    ' solid. Both results are then intersected with a slab that depends on
                    ' ShellThicknessReader.Read.
                    closedShellCopy = BrepDifference2.uqx(doc, BrepReaderA.uwd(currentDocument), closedShellCopy)
                    closedSolidCopy = BrepDifference2.uqx(doc, closedSolidCopy, BrepReaderA.uwd(currentDocument))
                    ' When MeshBasedFlag is clear, a slab is built. A patch is made from the ucv
                    ' mesh and the CurveCollector curves, and the patch is flipped if the normal
                    ' of its first face, at the point nearest OriginProvider.tom(), has a uuj
                    ' value above suz(13). The face is offset by minus the shell thickness and
                    ' thickened by the thickness times suz(1), and both copies are intersected
                    ' with the result.
                    If If(MeshBasedFlag.wug(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.suw(0) Then
                        Dim shellMesh As Mesh = MeshFactory.wem(BrepArrayConverter.ucv(currentDocument))(IntTable.suw(0))
                        Dim shellInputs As GeometryBase() = New GeometryBase(IntTable.suw(4) - 1) {}
                        shellInputs(IntTable.suw(0)) = shellMesh
                        shellInputs(IntTable.suw(2)) = CurveCollector.usd(currentDocument)
                        Dim shellSurface As Brep = BrepBuilder.weo(shellInputs, Nothing, IntTable.suw(15), IntTable.suw(15), IntTable.suw(0) <> 0, IntTable.suw(2) <> 0, IntTable.suz(1), IntTable.suz(21), IntTable.suz(21), New Boolean(IntTable.suw(5) - 1) {}, IntTable.suz(16))
                        SurfaceClosestPointSetter.uch(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), OriginProvider.tom(), faceU1, faceV1)
                        Dim faceNormal As Vector3d = VectorOps.uuh(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), faceU1, faceV1)
                        If VectorAxisClassifierC.uuj(faceNormal) > IntTable.suz(13) Then BrepFlipper.Flip(shellSurface)
                        ' Both the offset distance and the thickening scale with
                        ' ShellThicknessReader.Read.
                        Dim offsetSurface As Brep = BrepSelector2.tju(CurveOffsetter2.umt(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), -ShellThicknessReader.Read(currentDocument), IntTable.suz(16)))
                        Dim shellSolid As Brep = BrepOffsetter.umv(offsetSurface, ShellThicknessReader.Read(currentDocument) * IntTable.suz(1), IntTable.suw(2) <> 0, IntTable.suw(2) <> 0, IntTable.suz(16), Nothing, Nothing)(IntTable.suw(0))
                        closedShellCopy = BrepIntersector.tko(doc, closedShellCopy, shellSolid, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                        closedSolidCopy = BrepIntersector.tko(doc, closedSolidCopy, shellSolid, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                    Else
                        ' With MeshBasedFlag set, no slab is built. A copy of the active brep A is
                        ' moved by ShellThicknessReader.Read along the vector VectorMath.wkk makes
                        ' from NullVectorSource.tjs(), and both copies take their difference with
                        ' that copy.
                        Dim shellCopy As Brep = BrepDuplicator.Duplicate(BrepReaderA.uwd(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())))
                        Dim shellShift As Vector3d = NullVectorSource.tjs()
                        VectorMath.wkk(shellShift, CurveLengthProvider.tkg(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), UnitVectorProvider.tki())
                        shellShift = VectorScaler3.ubx(ShellThicknessReader.Read(currentDocument), shellShift)
                        SurfaceSetter.Translate(shellCopy, shellShift)
                        closedShellCopy = BrepDifference2.uqx(doc, shellCopy, closedShellCopy)
                        closedSolidCopy = BrepDifference2.uqx(doc, closedSolidCopy, shellCopy)
                    End If
                Else
                    ' Branch B repeats branch A's slab path with brep B. Branches C and D take the
                    ' patch mesh and curves from mainElement instead of the document readers.
                    closedShellCopy = BrepDifference2.uqx(doc, BrepReaderB.uzf(currentDocument), closedShellCopy)
                    closedSolidCopy = BrepDifference2.uqx(doc, closedSolidCopy, BrepReaderB.uzf(currentDocument))
                    Dim shellMesh As Mesh = MeshFactory.wem(BrepArrayConverter.ucv(currentDocument))(IntTable.suw(0))
                    Dim shellInputs As GeometryBase() = New GeometryBase(IntTable.suw(4) - 1) {}
                    shellInputs(IntTable.suw(0)) = shellMesh
                    shellInputs(IntTable.suw(2)) = CurveCollector.usd(currentDocument)
                    Dim shellSurface As Brep = BrepBuilder.weo(shellInputs, Nothing, IntTable.suw(15), IntTable.suw(15), IntTable.suw(0) <> 0, IntTable.suw(2) <> 0, IntTable.suz(1), IntTable.suz(21), IntTable.suz(21), New Boolean(IntTable.suw(5) - 1) {}, IntTable.suz(16))
                    SurfaceClosestPointSetter.uch(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), OriginProvider.tom(), faceU2, faceV2)
                    Dim faceNormal As Vector3d = VectorOps.uuh(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), faceU2, faceV2)
                    If VectorAxisClassifierC.uuj(faceNormal) > IntTable.suz(13) Then BrepFlipper.Flip(shellSurface)
                    Dim offsetSurface As Brep = BrepSelector2.tju(CurveOffsetter2.umt(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), -ShellThicknessReader.Read(currentDocument), IntTable.suz(16)))
                    Dim shellSolid As Brep = BrepOffsetter.umv(offsetSurface, ShellThicknessReader.Read(currentDocument) * IntTable.suz(1), IntTable.suw(2) <> 0, IntTable.suw(2) <> 0, IntTable.suz(16), Nothing, Nothing)(IntTable.suw(0))
                    closedShellCopy = BrepIntersector.tko(doc, closedShellCopy, shellSolid, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                    closedSolidCopy = BrepIntersector.tko(doc, closedSolidCopy, shellSolid, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                End If
            Else
                If If(CurveClassifier.tje(currentDocument), 1, 0) = IntTable.suw(0) Then
                    closedShellCopy = BrepDifference2.uqx(doc, BrepReaderC.uzh(currentDocument), closedShellCopy)
                    closedSolidCopy = BrepDifference2.uqx(doc, closedSolidCopy, BrepReaderC.uzh(currentDocument))
                    Dim shellMesh As Mesh = MeshFactory.wem(BrepConverter.ukn(mainElement))(IntTable.suw(0))
                    Dim shellInputs As GeometryBase() = New GeometryBase(IntTable.suw(4) - 1) {}
                    shellInputs(IntTable.suw(0)) = shellMesh
                    shellInputs(IntTable.suw(2)) = ElementCurveReader.uaf(mainElement)
                    Dim shellSurface As Brep = BrepBuilder.weo(shellInputs, Nothing, IntTable.suw(15), IntTable.suw(15), IntTable.suw(0) <> 0, IntTable.suw(2) <> 0, IntTable.suz(1), IntTable.suz(21), IntTable.suz(21), New Boolean(IntTable.suw(5) - 1) {}, IntTable.suz(16))
                    SurfaceClosestPointSetter.uch(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), OriginProvider.tom(), faceU3, faceV3)
                    Dim faceNormal As Vector3d = VectorOps.uuh(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), faceU3, faceV3)
                    If VectorAxisClassifierC.uuj(faceNormal) > IntTable.suz(13) Then BrepFlipper.Flip(shellSurface)
                    Dim offsetSurface As Brep = BrepSelector2.tju(CurveOffsetter2.umt(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), -ShellThicknessReader.Read(currentDocument), IntTable.suz(16)))
                    Dim shellSolid As Brep = BrepOffsetter.umv(offsetSurface, ShellThicknessReader.Read(currentDocument) * IntTable.suz(1), IntTable.suw(2) <> 0, IntTable.suw(2) <> 0, IntTable.suz(16), Nothing, Nothing)(IntTable.suw(0))
                    closedShellCopy = BrepIntersector.tko(doc, closedShellCopy, shellSolid, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                    closedSolidCopy = BrepIntersector.tko(doc, closedSolidCopy, shellSolid, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                Else
                    closedShellCopy = BrepDifference2.uqx(doc, BrepReaderD.uzj(currentDocument), closedShellCopy)
                    closedSolidCopy = BrepDifference2.uqx(doc, closedSolidCopy, BrepReaderD.uzj(currentDocument))
                    Dim shellMesh As Mesh = MeshFactory.wem(BrepConverter.ukn(mainElement))(IntTable.suw(0))
                    Dim shellInputs As GeometryBase() = New GeometryBase(IntTable.suw(4) - 1) {}
                    shellInputs(IntTable.suw(0)) = shellMesh
                    shellInputs(IntTable.suw(2)) = ElementCurveReader.uaf(mainElement)
                    Dim shellSurface As Brep = BrepBuilder.weo(shellInputs, Nothing, IntTable.suw(15), IntTable.suw(15), IntTable.suw(0) <> 0, IntTable.suw(2) <> 0, IntTable.suz(1), IntTable.suz(21), IntTable.suz(21), New Boolean(IntTable.suw(5) - 1) {}, IntTable.suz(16))
                    SurfaceClosestPointSetter.uch(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), OriginProvider.tom(), faceU4, faceV4)
                    Dim faceNormal As Vector3d = VectorOps.uuh(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), faceU4, faceV4)
                    If VectorAxisClassifierC.uuj(faceNormal) > IntTable.suz(13) Then BrepFlipper.Flip(shellSurface)
                    Dim offsetSurface As Brep = BrepSelector2.tju(CurveOffsetter2.umt(FaceExtractor.ucf(BrepAccess.ucd(shellSurface), IntTable.suw(0)), -ShellThicknessReader.Read(currentDocument), IntTable.suz(16)))
                    Dim shellSolid As Brep = BrepOffsetter.umv(offsetSurface, ShellThicknessReader.Read(currentDocument) * IntTable.suz(1), IntTable.suw(2) <> 0, IntTable.suw(2) <> 0, IntTable.suz(16), Nothing, Nothing)(IntTable.suw(0))
                    closedShellCopy = BrepIntersector.tko(doc, closedShellCopy, shellSolid, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                    closedSolidCopy = BrepIntersector.tko(doc, closedSolidCopy, shellSolid, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
                End If
            End If

            ' The final shell is rebuilt from the model-space copy. It is moved back with toWorld,
            ' mirrored across PlaneFactory2.WorldXY() and CurveOptionFactory.uuv(), then shifted in Z
            ' by the negative of its bounding-box minimum.
            closedShell = BrepDuplicator.Duplicate(closedShellCopy)
            BrepEditor.Transform(closedShell, toWorld)
            xform = ShellHolder017.vec(PlaneFactory2.WorldXY())
            BrepEditor.Transform(closedShell, xform)
            xform = ShellHolder017.vec(CurveOptionFactory.uuv())
            BrepEditor.Transform(closedShell, xform)
            SurfaceSetter.Translate(closedShell, New Vector3d(IntTable.suz(13), IntTable.suz(13), -CoordinateZ.GetZ(BoundingBoxMin.tms(BoundingBoxFactory.tmq(closedShell, IntTable.suw(2) <> 0)))))

            ' The shell is cut into two boxes across Y. The front box spans suz(51) to
            ' SectionLength divided by suz(1) and moves back by that amount, and the back box
            ' spans the negative amount to suz(0) and moves forward by it. With that amount equal
            ' to 20, the front piece moves by -20 and the back piece by +20 before they are joined
            ' at tolerance suz(10).
            Dim frontBox As Brep = BoxBrepConverter.ToBrep(New Box(PlaneFactory2.WorldXY(), New Interval(IntTable.suz(82), IntTable.suz(64)), New Interval(IntTable.suz(51), SectionLengthReader.wum(currentDocument) / IntTable.suz(1)), New Interval(IntTable.suz(116), IntTable.suz(52))))
            Dim frontHalf As Brep = BrepIntersector.tko(doc, closedShell, frontBox, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
            SurfaceSetter.Translate(frontHalf, New Vector3d(IntTable.suz(13), -SectionLengthReader.wum(currentDocument) / IntTable.suz(1), IntTable.suz(13)))
            Dim backBox As Brep = BoxBrepConverter.ToBrep(New Box(PlaneFactory2.WorldXY(), New Interval(IntTable.suz(82), IntTable.suz(64)), New Interval(-SectionLengthReader.wum(currentDocument) / IntTable.suz(1), IntTable.suz(0)), New Interval(IntTable.suz(116), IntTable.suz(52))))
            Dim backHalf As Brep = BrepIntersector.tko(doc, closedShell, backBox, IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)
            SurfaceSetter.Translate(backHalf, New Vector3d(IntTable.suz(13), SectionLengthReader.wum(currentDocument) / IntTable.suz(1), IntTable.suz(13)))
            Dim halves As Brep() = New Brep(IntTable.suw(4) - 1) {}
            halves(IntTable.suw(0)) = frontHalf
            halves(IntTable.suw(2)) = backHalf
            closedShell = BrepJoinerAlt.wmg(halves, IntTable.suz(10))(IntTable.suw(0))

            ' For layout, the upper part is mapped from the model-space cutPlane to WorldXY and
            ' shifted by suz(117) in X. The lower part is mapped to a plane at
            ' OriginProvider.tom() with normal (suz(13), suz(13), suz(27)) and shifted by suz(82).
            ' Mirrored copies of both parts and of the shell come from the transform of the plane
            ' at (suz(13), suz(64), suz(13)) with normal tki().
            Dim upperXform As Transform = PlaneToPlaneTransform.wdg(cutPlane, PlaneFactory2.WorldXY())
            Dim upperLayout As Brep = BrepDuplicator.Duplicate(upperPart)
            BrepEditor.Transform(upperLayout, upperXform)
            SurfaceSetter.Translate(upperLayout, New Vector3d(IntTable.suz(117), IntTable.suz(13), IntTable.suz(13)))
            Dim lowerXform As Transform = PlaneToPlaneTransform.wdg(cutPlane, New Plane(OriginProvider.tom(), New Vector3d(IntTable.suz(13), IntTable.suz(13), IntTable.suz(27))))
            Dim lowerLayout As Brep = BrepDuplicator.Duplicate(lowerPart)
            BrepEditor.Transform(lowerLayout, lowerXform)
            SurfaceSetter.Translate(lowerLayout, New Vector3d(IntTable.suz(82), IntTable.suz(13), IntTable.suz(13)))
            Dim mirrorXform As Transform = ShellHolder017.vec(New Plane(New Point3d(IntTable.suz(13), IntTable.suz(64), IntTable.suz(13)), UnitVectorProvider.tki()))
            Dim upperMirror As Brep = BrepDuplicator.Duplicate(upperLayout)
            BrepEditor.Transform(upperMirror, mirrorXform)
            Dim lowerMirror As Brep = BrepDuplicator.Duplicate(lowerLayout)
            BrepEditor.Transform(lowerMirror, mirrorXform)
            Dim shellMirror As Brep = BrepDuplicator.Duplicate(closedShell)
            BrepEditor.Transform(shellMirror, mirrorXform)

            Dim resultAttributes As New ObjectAttributes()
            resultAttributes = CType(AttributesFactory.ubf(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), ObjectAttributes)
            ' The layouts and the shell are added only when PreviewFlag.wmm is set, and their
            ' mirrors only when MirrorPreviewFlag.wmq is also set. closedShellCopy, upperPart and
            ' lowerPart are always passed to MeshBuilder.tlg with the document's object table.
            If PreviewFlag.wmm(currentDocument) Then
                MeshBuilder.tlg(DocumentAccess2.GetObjects(doc), upperLayout, resultAttributes)
                MeshBuilder.tlg(DocumentAccess2.GetObjects(doc), lowerLayout, resultAttributes)
                MeshBuilder.tlg(DocumentAccess2.GetObjects(doc), closedShell, resultAttributes)
                If MirrorPreviewFlag.wmq(currentDocument) Then
                    MeshBuilder.tlg(DocumentAccess2.GetObjects(doc), upperMirror, resultAttributes)
                    MeshBuilder.tlg(DocumentAccess2.GetObjects(doc), lowerMirror, resultAttributes)
                    MeshBuilder.tlg(DocumentAccess2.GetObjects(doc), shellMirror, resultAttributes)
                End If
            End If
            MeshBuilder.tlg(DocumentAccess2.GetObjects(doc), closedShellCopy, resultAttributes)
            MeshBuilder.tlg(DocumentAccess2.GetObjects(doc), upperPart, resultAttributes)
            MeshBuilder.tlg(DocumentAccess2.GetObjects(doc), lowerPart, resultAttributes)

            ' The console line reports geo and vol as the sizing loop left them; in pick mode both
            ' equal the width limit.
            ConsoleOutput.uyb(StringJoiner.uvt(StringTable.sus(30955), NumberFormatter.ToText(geo), StringTable.sus(29528), NumberFormatter.ToText(vol)))
            ' The same SingletonHolder572 call that follows each pick runs once more before the
            ' command returns CType(IntTable.suw(0), Result).
            SingletonHolder572.tio(SingletonHolder531.tfk(doc))
            Return CType(IntTable.suw(0), Result)
        End Function

    End Class
End Namespace
