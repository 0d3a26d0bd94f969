' Runs an interactive Rhino command that sculpts a SubD belonging to one of up to three plug-in
' models through repeated point picks, then writes the edited SubD back and recomputes geometry
' that depends on it. RunCommand first passes a chain of plug-in guards and lets the user choose a
' target. The StringTable 28347 entry, backed by lastModel, is always offered; 28164 and 27706 are
' offered only when bottomModel or insertModel qualify. For the first two targets it builds
' extended boundary breps and offset shells. An outer loop then shows a preview mesh, takes a
' point with options, and either displaces vertices near the pick along a profile curve or runs a
' sphere-cut script, re-adding the SubD on each pass until no point is given. The result is stored
' in the chosen model's slot. Except for the 28164 target, a final option prompt then decides
' whether section curves, panel values, the bottom SubD and the insert are recomputed.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Namespace BrariRex
    ''' <summary>
    ''' Rhino identifies a command by this class GUID, so changing it makes Rhino treat the command
    ''' as a new one. The ScriptRunner style lets the command run command-line scripts while it is
    ''' active, which the sphere-cut and insert steps further down depend on.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("a550e6df-2d33-4973-89a6-92dbcd0e682f")>
    <CommandStyle(Style.ScriptRunner)>
    Public Class Sculpt
        Inherits Command

        ''' <summary>
        ''' Written only by the constructor, so Instance returns Nothing until Rhino has constructed
        ''' the command.
        ''' </summary>
        Private Shared _instance As Sculpt

        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ''' <summary>
        ''' The only instance of this command.
        ''' </summary>
        Public Shared ReadOnly Property Instance As Sculpt
            Get
                Return _instance
            End Get
        End Property

        ''' <returns>The command name as it appears on the Rhino command line.</returns>
        Public Overrides ReadOnly Property EnglishName As String
            Get
                ' The command-line name is looked up in StringTable on every access rather than
                ' cached, so the name follows whatever that table holds at run time.
                Return StringTable.GetString(20302)
            End Get
        End Property

        ''' <summary>
        ''' Runs as a chain of phases: guards, target choice, boundary preparation, the
        ''' pick-and-edit loop, persisting the result, the update-options prompt, and
        ''' recalculations. The early guards return Failure. Later early exits use Exit Function,
        ''' which returns the Result enum's default value rather than Failure or Cancel. The bottom
        ''' target returns Success right after persisting. Every other path runs to the end.
        ''' </summary>
        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
            ' These locals live across the whole method. subD and subDId are replaced on every
            ' pass of the edit loop, and their final values are what gets persisted. The
            ' boundaries and shells are set only for the 28347 and 28164 targets.
            Dim subD As SubD
            Dim subDId As Guid
            Dim upperBoundary As Brep
            Dim lowerBoundary As Brep
            Dim upperShell As Brep
            Dim lowerShell As Brep
            Dim offsetMesh As Mesh
            Dim depth As Double
            Dim newPoint As Point3d
            Dim pipeId As Guid
            Dim choiceLabel As String

            ' SingletonHolder455 is called repeatedly to get the plug-in object that every guard
            ' inspects. When SingletonHolder471 rejects it, SingletonHolder472 is run on the same
            ' object and the command fails before touching the document.
            If Not SingletonHolder471.Invoke(SingletonHolder455.Invoke()) Then
                SingletonHolder472.Invoke(SingletonHolder455.Invoke())
                Return Result.Failure
            End If

            ' The state is applied only when PluginCheckAlt reports false, and the guards that
            ' follow read that state afterwards, so this call has to come before them.
            If Not PluginCheckAlt.Invoke(SingletonHolder455.Invoke()) Then StateApplier.Invoke(SingletonHolder455.Invoke(), doc, True, True, False)

            ' VB's non-short-circuit And evaluates both sides here. The message and exit happen
            ' only when ObjectTypeChecks rejects the Last object and SingletonHolder573 yields the
            ' StringTable 17045 text.
            If Not ObjectTypeChecks.Invoke(SingletonHolder456.Invoke(SingletonHolder455.Invoke())) And SingletonHolder573.Invoke(SingletonHolder455.Invoke()) = StringTable.GetString(17045) Then
                MsgBox(StringTable.GetString(23356), MsgBoxStyle.OkOnly, StringTable.GetString(28570))
                Exit Function
            End If

            ' Both calls run before the document-settings check below, so they take effect even
            ' when that check then ends the command with Failure.
            SingletonHolder473.Invoke(SingletonHolder455.Invoke(), False)
            SingletonHolder475.Invoke(SingletonHolder474.Invoke(SingletonHolder455.Invoke().m_UserControl), True)

            ' The check runs on the document settings object, the same one later held in
            ' docSettings; a true result aborts with Failure.
            If SingletonHolder477.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())) Then
                MsgBox(StringTable.GetString(28566), MsgBoxStyle.OkOnly, StringTable.GetString(28570))
                Return Result.Failure
            End If

            ' The models and settings are fetched once into locals. Later lines still re-fetch the
            ' settings through SingletonHolder476(SingletonHolder455()), which is the same call
            ' chain that produced docSettings.
            Dim lastModel As Last = SingletonHolder456.Invoke(SingletonHolder455.Invoke())
            Dim insertModel As Insert = SingletonHolder457.Invoke(SingletonHolder455.Invoke())
            Dim bottomModel As Bottom = SingletonHolder535.Invoke(SingletonHolder455.Invoke())
            Dim footModel As Foot = SingletonHolder479.Invoke(SingletonHolder455.Invoke())
            Dim docSettings As DocumentSettings = SingletonHolder476.Invoke(SingletonHolder455.Invoke())
            Dim plugIn As BrariRexPlugIn = SingletonHolder455.Invoke()

            ' Sculpting needs a SubD on lastModel even when another target is chosen, because
            ' lastModel supplies the scale value SingletonHolder468 used by every target.
            If Not SubDEnabledCheck.Invoke(lastModel) Then
                MsgBox(StringTable.GetString(28481), MsgBoxStyle.OkOnly, StringTable.GetString(28570))
                Exit Function
            End If

            ' choice defaults to the 28347 entry, and the list always starts with it. For example,
            ' if bottomModel has a brep and insertModel exists while FlagSettingsReader is false,
            ' the list ends as 28347, 28164, 27706.
            Dim choice As String = StringTable.GetString(28347)
            Dim choices As String() = {StringTable.GetString(28347)}

            If BrepExistenceCheck.Invoke(bottomModel) Then
                Array.Resize(choices, choices.Length + 1)
                choices(choices.Length - 1) = StringTable.GetString(28164)
            End If

            ' The insert target is offered only when FlagSettingsReader on lastModel is false. The
            ' same flag later swaps the source of the upper surface to the insert's brep.
            If InsertExistenceCheck.Invoke(insertModel) And Not FlagSettingsReader.Invoke(lastModel) Then
                Array.Resize(choices, choices.Length + 1)
                choices(choices.Length - 1) = StringTable.GetString(27706)
            End If

            ' With a single entry no prompt is shown and the default target is used. If the user
            ' dismisses the prompt, the result compares equal to Nothing and the command exits.
            If choices.Length > 1 Then
                choice = ChoicePrompt.Invoke(choices, StringTable.GetString(27758), StringTable.GetString(28347))
                If choice = Nothing Then Exit Function
            End If

            ' For the 28347 target, CurveClassifier picks the primary or secondary pair and
            ' FlagSettingsReader picks the plain or Alt variant within it. For example, classifier
            ' true with flag false reads SecondarySubDReader and SecondarySubDIdReader. The
            ' persist step after the loop uses the same four-way split, so each edit returns to
            ' the slot it came from.
            If choice = StringTable.GetString(28347) Then
                If Not CurveClassifier.Invoke(lastModel) Then
                    If Not FlagSettingsReader.Invoke(lastModel) Then
                        subD = PrimarySubDReader.Invoke(lastModel)
                        subDId = PrimarySubDIdReader.Invoke(lastModel)
                    Else
                        subD = PrimaryAltSubDReader.Invoke(lastModel)
                        subDId = PrimaryAltSubDIdReader.Invoke(lastModel)
                    End If
                Else
                    If Not FlagSettingsReader.Invoke(lastModel) Then
                        subD = SecondarySubDReader.Invoke(lastModel)
                        subDId = SecondarySubDIdReader.Invoke(lastModel)
                    Else
                        subD = SecondaryAltSubDReader.Invoke(lastModel)
                        subDId = SecondaryAltSubDIdReader.Invoke(lastModel)
                    End If
                End If
            ElseIf choice = StringTable.GetString(28164) Then
                ' The existence test is repeated even though the choices list already required it,
                ' so this branch also holds if the list is built differently.
                If BrepExistenceCheck.Invoke(bottomModel) Then
                    subD = BottomSubDReader.Invoke(bottomModel)
                    subDId = BottomSubDIdReader.Invoke(bottomModel)
                Else
                    MsgBox(StringTable.GetString(27532), MsgBoxStyle.OkOnly, StringTable.GetString(28570))
                    Exit Function
                End If
            ElseIf choice = StringTable.GetString(27706) Then
                ' The lock check comes before the existence check, so a locked insert reports
                ' message 27434 even when no insert SubD exists.
                If InsertLockCheck.Invoke(docSettings) Then
                    MsgBox(StringTable.GetString(27434), MsgBoxStyle.OkOnly, StringTable.GetString(28570))
                    Exit Function
                End If
                If InsertExistenceCheck.Invoke(insertModel) Then
                    subD = InsertSubDReader.Invoke(insertModel)
                    subDId = InsertSubDIdReader.Invoke(insertModel)
                Else
                    MsgBox(StringTable.GetString(27299), MsgBoxStyle.OkOnly, StringTable.GetString(28570))
                    Exit Function
                End If
            End If

            ' The curve toggle is set on the insert or lastModel before editing starts. The bottom
            ' target has no such toggle.
            If choice = StringTable.GetString(27706) Then
                InsertCurveToggle.Invoke(insertModel, True)
            ElseIf choice = StringTable.GetString(28347) Then
                LastCurveToggle.Invoke(lastModel, True)
            End If

            ' The boundary breps are computed only for the 28347 and 28164 targets. Every later
            ' use of upperBoundary, lowerBoundary or the shells is guarded by the same choice
            ' test.
            Dim upperExtended, lowerExtended As Surface
            Dim upperSurface, lowerSurface As Brep
            Dim lastOffset As Double
            Dim attributes As ObjectAttributes

            If choice = StringTable.GetString(28347) Then
                If Not FlagSettingsReader.Invoke(lastModel) Then
                    ' Face 0 of the upper source is extended north, east, south and west in turn.
                    ' Each step uses the same distance, SingletonHolder468(lastModel) times
                    ' DataTables 14, and BrepSelector2 turns the fully extended surface into
                    ' upperBoundary. The source is UpperSurfaceReader, or the insert's brep when
                    ' FlagSettingsReader is true.
                    upperExtended = IsoCurveFactory.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(UpperSurfaceReader.Invoke(lastModel)), 0), IsoStatus.North, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                Else
                    upperExtended = IsoCurveFactory.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(BrepConverter.Invoke(insertModel)), 0), IsoStatus.North, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                End If
                upperExtended = IsoCurveFactory.Invoke(upperExtended, IsoStatus.East, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                upperExtended = IsoCurveFactory.Invoke(upperExtended, IsoStatus.South, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                upperBoundary = BrepSelector2.Invoke(IsoCurveFactory.Invoke(upperExtended, IsoStatus.West, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True))
                ' The lower source switches on CurveClassifier instead of FlagSettingsReader,
                ' mirroring the primary/secondary split used to pick the SubD.
                If Not CurveClassifier.Invoke(lastModel) Then
                    lowerExtended = IsoCurveFactory.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(LowerSurfaceReader.Invoke(lastModel)), 0), IsoStatus.North, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                Else
                    lowerExtended = IsoCurveFactory.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(LowerSurfaceReaderAlt.Invoke(lastModel)), 0), IsoStatus.North, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                End If
                lowerExtended = IsoCurveFactory.Invoke(lowerExtended, IsoStatus.East, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                lowerExtended = IsoCurveFactory.Invoke(lowerExtended, IsoStatus.South, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                lowerBoundary = BrepSelector2.Invoke(IsoCurveFactory.Invoke(lowerExtended, IsoStatus.West, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True))
                ' Each boundary's face 0 is offset by DataTables 21 through CurveOffsetter2.
                ' BrepOffsetter then thickens the result by DataTables 35 at tolerance DataTables
                ' 16, and only the first returned brep is kept. Sphere mode later clips its cutter
                ' against these shells.
                upperSurface = BrepSelector2.Invoke(CurveOffsetter2.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(upperBoundary), 0), DataTables.GetDouble(21), DataTables.GetDouble(16)))
                upperShell = BrepOffsetter.Invoke(upperSurface, DataTables.GetDouble(35), True, True, DataTables.GetDouble(16), Nothing, Nothing)(0)
                lowerSurface = BrepSelector2.Invoke(CurveOffsetter2.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(lowerBoundary), 0), DataTables.GetDouble(21), DataTables.GetDouble(16)))
                lowerShell = BrepOffsetter.Invoke(lowerSurface, DataTables.GetDouble(35), True, True, DataTables.GetDouble(16), Nothing, Nothing)(0)
            ElseIf choice = StringTable.GetString(28164) Then
                ' The bottom target builds its boundaries the same way from bottomModel's
                ' surfaces. The extension distance is still scaled by lastModel's
                ' SingletonHolder468 value, and the lower surface still switches on
                ' CurveClassifier of lastModel.
                upperExtended = IsoCurveFactory.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(BottomUpperSurfaceReader.Invoke(bottomModel)), 0), IsoStatus.North, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                upperExtended = IsoCurveFactory.Invoke(upperExtended, IsoStatus.East, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                upperExtended = IsoCurveFactory.Invoke(upperExtended, IsoStatus.South, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                upperBoundary = BrepSelector2.Invoke(IsoCurveFactory.Invoke(upperExtended, IsoStatus.West, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True))
                If Not CurveClassifier.Invoke(lastModel) Then
                    lowerExtended = IsoCurveFactory.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(BottomLowerSurfaceReader.Invoke(bottomModel)), 0), IsoStatus.North, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                Else
                    lowerExtended = IsoCurveFactory.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(BottomLowerSurfaceReaderAlt.Invoke(bottomModel)), 0), IsoStatus.North, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                End If
                lowerExtended = IsoCurveFactory.Invoke(lowerExtended, IsoStatus.East, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                lowerExtended = IsoCurveFactory.Invoke(lowerExtended, IsoStatus.South, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True)
                lowerBoundary = BrepSelector2.Invoke(IsoCurveFactory.Invoke(lowerExtended, IsoStatus.West, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14), True))
                upperSurface = BrepSelector2.Invoke(CurveOffsetter2.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(upperBoundary), 0), DataTables.GetDouble(21), DataTables.GetDouble(16)))
                upperShell = BrepOffsetter.Invoke(upperSurface, DataTables.GetDouble(35), True, True, DataTables.GetDouble(16), Nothing, Nothing)(0)
                lowerSurface = BrepSelector2.Invoke(CurveOffsetter2.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(lowerBoundary), 0), DataTables.GetDouble(21), DataTables.GetDouble(16)))
                lowerShell = BrepOffsetter.Invoke(lowerSurface, DataTables.GetDouble(35), True, True, DataTables.GetDouble(16), Nothing, Nothing)(0)
            End If

            ' lastOffset records the offset distance used on the previous pass. offsetMesh is
            ' recomputed only when the stored distance differs from it.
            lastOffset = DataTables.GetDouble(17)
            ' The attributes are replaced at the start of each pass. The name setters later in a
            ' pass change this same object, so a name set for the cutter carries into later adds
            ' in that pass until it is overwritten.
            attributes = New ObjectAttributes()

            ' Each pass is one pick and one edit. The loop ends only through the origin test after
            ' picking, which cancel, a failed command result and non-point results all lead to.
            Do
                ' The preview mesh is built from the current subD at density 4. Besides being
                ' shown during picking, it is the surface whose closest points and normals set the
                ' displacement directions in vertex mode.
                Dim previewMesh As Mesh = SubDMesher.Invoke(subD, 4)
                If choice = StringTable.GetString(28347) Then
                    ' The attributes read from the settings depend on the target, so preview and
                    ' re-added SubD share that target's attributes.
                    attributes = CType(SculptAttributesReader.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), ObjectAttributes)
                ElseIf choice = StringTable.GetString(28164) Then
                    attributes = CType(BaseAttributesReader.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), ObjectAttributes)
                ElseIf choice = StringTable.GetString(27706) Then
                    attributes = CType(AttributeBuilder.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), ObjectAttributes)
                End If
                Dim previewId As Guid = MeshAdder.Invoke(DocumentAccess2.Invoke(doc), previewMesh, attributes)
                ' The GetPoint is rebuilt each pass with prompt 27147. The preview mesh is
                ' attached to it, and SingletonHolder481 is called with True.
                Dim getPoint As New GetPoint()
                SingletonHolder480.Invoke(getPoint, StringTable.GetString(27147))
                PreviewSetter.Invoke(getPoint, previewMesh, False)
                SingletonHolder481.Invoke(getPoint, True)
                ' The options are created from the stored settings on each pass, so the prompt
                ' reopens with the last accepted values. Each OptionDouble is bounded below and
                ' above by the two DataTables values given, and each OptionToggle takes its off
                ' and on labels from StringTable.
                Dim directionToggle As New OptionToggle(DirectionSetting.Invoke(docSettings), StringTable.GetString(27153), StringTable.GetString(27235))
                Dim depthOption As New OptionDouble(DepthSetting.Invoke(docSettings), DataTables.GetDouble(14), DataTables.GetDouble(36))
                Dim radiusOption As New OptionDouble(RadiusSetting.Invoke(docSettings), DataTables.GetDouble(14), DataTables.GetDouble(36))
                Dim sphereRadiusOption As New OptionDouble(SphereRadiusSetting.Invoke(docSettings), DataTables.GetDouble(14), DataTables.GetDouble(36))
                Dim modeToggle As New OptionToggle(ModeSetting.Invoke(docSettings), StringTable.GetString(26996), StringTable.GetString(26952))
                Dim creaseToggle As New OptionToggle(CreaseSetting.Invoke(docSettings), StringTable.GetString(26996), StringTable.GetString(26952))
                Dim boundaryToggle As New OptionToggle(BoundarySetting.Invoke(docSettings), StringTable.GetString(26996), StringTable.GetString(26952))
                Dim offsetToggle As New OptionToggle(OffsetSetting.Invoke(docSettings), StringTable.GetString(26996), StringTable.GetString(26952))
                Dim secondOffsetToggle As New OptionToggle(SecondOffsetSetting.Invoke(docSettings), StringTable.GetString(26996), StringTable.GetString(26952))
                Dim offsetFactorOption As New OptionDouble(OffsetFactorSetting.Invoke(docSettings), DataTables.GetDouble(13), DataTables.GetDouble(0))
                Dim offsetDistanceOption As New OptionDouble(OffsetDistanceSetting.Invoke(docSettings), DataTables.GetDouble(37), DataTables.GetDouble(36))
                ' The second factor and distance options are seeded from the settings properties
                ' directly rather than through reader helpers.
                Dim secondFactorOption As New OptionDouble(docSettings.ForceForPullingToLast, DataTables.GetDouble(13), DataTables.GetDouble(0))
                Dim secondDistanceOption As New OptionDouble(docSettings.OffsetForPullingToLast, DataTables.GetDouble(37), DataTables.GetDouble(36))

                ' The mode toggle is added first and always. VB gives And higher precedence than
                ' Or, so direction and depth appear when sphere mode is off and either the offset
                ' toggle is off with a foot mesh present, or FlagCheck is false. For example, with
                ' mode off, offset on, a foot mesh and FlagCheck true, both are hidden; the offset
                ' branch then derives depth from the foot gap.
                OptionToggleAdder.Invoke(getPoint, StringTable.GetString(26818), modeToggle)
                If Not ToggleValueReader.Invoke(modeToggle) And Not ToggleValueReader.Invoke(offsetToggle) And FootMeshReader.Invoke(footModel) IsNot Nothing Or Not ToggleValueReader.Invoke(modeToggle) And Not FlagCheck.Invoke(docSettings) Then OptionToggleAdder.Invoke(getPoint, StringTable.GetString(26664), directionToggle)
                If Not ToggleValueReader.Invoke(modeToggle) And Not ToggleValueReader.Invoke(offsetToggle) And FootMeshReader.Invoke(footModel) IsNot Nothing Or Not ToggleValueReader.Invoke(modeToggle) And Not FlagCheck.Invoke(docSettings) Then SingletonHolder482.Invoke(getPoint, StringTable.GetString(26737), depthOption)
                ' Vertex mode exposes the falloff radius and sphere mode exposes the sphere
                ' radius, never both.
                If Not ToggleValueReader.Invoke(modeToggle) Then
                    SingletonHolder482.Invoke(getPoint, StringTable.GetString(26702), radiusOption)
                Else
                    SingletonHolder482.Invoke(getPoint, StringTable.GetString(26715), sphereRadiusOption)
                End If
                OptionToggleAdder.Invoke(getPoint, StringTable.GetString(26537), creaseToggle)
                ' The boundary toggle exists only for targets that have boundary breps.
                If choice = StringTable.GetString(28347) Or choice = StringTable.GetString(28164) Then OptionToggleAdder.Invoke(getPoint, StringTable.GetString(26144), boundaryToggle)
                ' The offset toggle needs FlagCheck, a foot mesh and vertex mode, and is withheld
                ' for the bottom target.
                If FlagCheck.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())) And FootMeshReader.Invoke(footModel) IsNot Nothing And Not ToggleValueReader.Invoke(modeToggle) And choice <> StringTable.GetString(28164) Then OptionToggleAdder.Invoke(getPoint, StringTable.GetString(26118), offsetToggle)
                If ToggleValueReader.Invoke(offsetToggle) And Not ToggleValueReader.Invoke(modeToggle) Then
                    SingletonHolder482.Invoke(getPoint, StringTable.GetString(25942), offsetFactorOption)
                    SingletonHolder482.Invoke(getPoint, StringTable.GetString(25611), offsetDistanceOption)
                End If
                ' secondOffsetToggle is never added as an option. Its value is therefore the
                ' stored setting, and these two numbers appear only when that setting is already
                ' on.
                If ToggleValueReader.Invoke(secondOffsetToggle) And Not ToggleValueReader.Invoke(modeToggle) Then
                    SingletonHolder482.Invoke(getPoint, StringTable.GetString(25473), secondFactorOption)
                    SingletonHolder482.Invoke(getPoint, StringTable.GetString(25550), secondDistanceOption)
                End If

                Dim pickedPoint As Point3d
                ' The inner loop repeats the pick while the user changes options. It leaves with
                ' either a picked point or the origin as an end marker.
                Do
                    Dim inputResult As GetResult = PointGetter.Invoke(getPoint)
                    ' A command result other than Success, such as a cancel, ends picking with the
                    ' origin, which the finish test below treats as the end of sculpting.
                    If SingletonHolder484.Invoke(getPoint) <> Result.Success Then
                        pickedPoint = New Point3d()
                        Exit Do
                    End If
                    If inputResult = GetResult.Point Then
                        ' Settings are written back only on an actual point pick. Toggling options
                        ' and then cancelling leaves the stored settings unchanged.
                        pickedPoint = PickedPointReader.Invoke(getPoint)
                        DirectionSettingWriter.Invoke(docSettings, ToggleValueReader.Invoke(directionToggle))
                        ModeSettingWriter.Invoke(docSettings, ToggleValueReader.Invoke(modeToggle))
                        CreaseSettingWriter.Invoke(docSettings, ToggleValueReader.Invoke(creaseToggle))
                        BoundarySettingWriter.Invoke(docSettings, ToggleValueReader.Invoke(boundaryToggle))
                        RadiusSettingWriter.Invoke(docSettings, SingletonHolder485.Invoke(radiusOption))
                        SphereRadiusSettingWriter.Invoke(docSettings, SingletonHolder485.Invoke(sphereRadiusOption))
                        ' ModeSettingWriter has just stored the new mode, so this test sees it.
                        ' Depth is saved only when vertex mode is active, because sphere mode
                        ' never shows the depth option.
                        If Not ModeSetting.Invoke(docSettings) Then DepthSettingWriter.Invoke(docSettings, SingletonHolder485.Invoke(depthOption))
                        ' The stored offset flag is the toggle ANDed with FlagCheck and the
                        ' presence of a foot mesh. A toggle value carried over from earlier
                        ' therefore cannot switch offset on without a foot mesh.
                        OffsetSettingWriter.Invoke(docSettings, ToggleValueReader.Invoke(offsetToggle) And FlagCheck.Invoke(docSettings) And FootMeshReader.Invoke(footModel) IsNot Nothing)
                        ' The factor and distance are saved only when offset ends up on, so values
                        ' typed while offset was off are discarded.
                        If OffsetSetting.Invoke(docSettings) Then
                            OffsetFactorWriter.Invoke(docSettings, SingletonHolder485.Invoke(offsetFactorOption))
                            OffsetDistanceWriter.Invoke(docSettings, SingletonHolder485.Invoke(offsetDistanceOption))
                        End If
                        If SecondOffsetSetting.Invoke(docSettings) Then
                            SecondFactorWriter.Invoke(docSettings, SingletonHolder485.Invoke(secondFactorOption))
                            SecondDistanceWriter.Invoke(docSettings, SingletonHolder485.Invoke(secondDistanceOption))
                        End If
                    Else
                        ' An option change clears the option list and rebuilds it under the same
                        ' visibility rules as before the loop. A toggle such as mode therefore
                        ' shows or hides its dependent options on the very next prompt.
                        If inputResult = GetResult.Option Then
                            OptionClearer.Invoke(getPoint)
                            OptionToggleAdder.Invoke(getPoint, StringTable.GetString(26818), modeToggle)
                            If Not ToggleValueReader.Invoke(modeToggle) And Not ToggleValueReader.Invoke(offsetToggle) And FootMeshReader.Invoke(footModel) IsNot Nothing Or Not ToggleValueReader.Invoke(modeToggle) And Not FlagCheck.Invoke(docSettings) Then OptionToggleAdder.Invoke(getPoint, StringTable.GetString(26664), directionToggle)
                            If Not ToggleValueReader.Invoke(modeToggle) And Not ToggleValueReader.Invoke(offsetToggle) And FootMeshReader.Invoke(footModel) IsNot Nothing Or Not ToggleValueReader.Invoke(modeToggle) And Not FlagCheck.Invoke(docSettings) Then SingletonHolder482.Invoke(getPoint, StringTable.GetString(26737), depthOption)
                            If Not ToggleValueReader.Invoke(modeToggle) Then
                                SingletonHolder482.Invoke(getPoint, StringTable.GetString(26702), radiusOption)
                            Else
                                SingletonHolder482.Invoke(getPoint, StringTable.GetString(26715), sphereRadiusOption)
                            End If
                            OptionToggleAdder.Invoke(getPoint, StringTable.GetString(26537), creaseToggle)
                            If choice = StringTable.GetString(28347) Or choice = StringTable.GetString(28164) Then OptionToggleAdder.Invoke(getPoint, StringTable.GetString(26144), boundaryToggle)
                            If FlagCheck.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())) And FootMeshReader.Invoke(footModel) IsNot Nothing And Not ToggleValueReader.Invoke(modeToggle) And choice <> StringTable.GetString(28164) Then OptionToggleAdder.Invoke(getPoint, StringTable.GetString(26118), offsetToggle)
                            If ToggleValueReader.Invoke(offsetToggle) And Not ToggleValueReader.Invoke(modeToggle) Then
                                SingletonHolder482.Invoke(getPoint, StringTable.GetString(25942), offsetFactorOption)
                                SingletonHolder482.Invoke(getPoint, StringTable.GetString(25611), offsetDistanceOption)
                            End If
                            If ToggleValueReader.Invoke(secondOffsetToggle) And Not ToggleValueReader.Invoke(modeToggle) Then
                                SingletonHolder482.Invoke(getPoint, StringTable.GetString(25473), secondFactorOption)
                                SingletonHolder482.Invoke(getPoint, StringTable.GetString(25550), secondDistanceOption)
                            End If
                            Continue Do
                        End If
                        ' Any result that is neither a point nor an option change ends picking
                        ' with the origin marker.
                        pickedPoint = New Point3d()
                    End If
                    Exit Do
                Loop

                ' The preview's id is handed to ObjectAddOperator as soon as picking ends, before
                ' any edit, whether or not a point was picked.
                ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), previewId, True)

                ' creaseText reflects the saved crease setting and is embedded in the sphere-cut
                ' scripts.
                Dim creaseText As String
                If CreaseSetting.Invoke(docSettings) Then
                    creaseText = StringTable.GetString(25354)
                Else
                    creaseText = StringTable.GetString(25358)
                End If

                ' The depth sign depends on both the direction toggle and the target. With a
                ' stored depth of 2 and the toggle off, the 28347 and 28164 targets use 2 and the
                ' insert uses -2. With the toggle on, the signs swap.
                If Not ToggleValueReader.Invoke(directionToggle) Then
                    If choice = StringTable.GetString(28347) Or choice = StringTable.GetString(28164) Then
                        depth = DepthSetting.Invoke(docSettings)
                    ElseIf choice = StringTable.GetString(27706) Then
                        depth = -DepthSetting.Invoke(docSettings)
                    End If
                Else
                    If choice = StringTable.GetString(28347) Or choice = StringTable.GetString(28164) Then
                        depth = -DepthSetting.Invoke(docSettings)
                    ElseIf choice = StringTable.GetString(27706) Then
                        depth = DepthSetting.Invoke(docSettings)
                    End If
                End If

                ' A pick equal to New Point3d(), which is (0,0,0), or to OriginProvider's point
                ' ends sculpting. The old SubD object is handed to ObjectAddOperator, the current
                ' subD is added again with the pass's attributes, and the view is redrawn before
                ' leaving the loop. A real pick exactly at the origin also finishes.
                If PointEqualityCheck.Invoke(pickedPoint, New Point3d()) Or PointEqualityCheck.Invoke(pickedPoint, OriginProvider.Invoke()) Then
                    ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), subDId, True)
                    subDId = SubDAdder.Invoke(DocumentAccess2.Invoke(doc), subD, attributes)
                    SingletonHolder572.Invoke(SingletonHolder531.Invoke(doc))
                    Exit Do
                End If

                ' offsetMesh is rebuilt only when FlagCheck holds and a foot mesh exists. A
                ' distance equal to DataTables 13 copies the foot mesh. Any other distance offsets
                ' it, and if the compared bounding-box X moved against the sign of the distance,
                ' the foot mesh is offset again with the negated distance.
                If OffsetDistanceSetting.Invoke(docSettings) <> lastOffset Then
                    If FlagCheck.Invoke(docSettings) And FootMeshReader.Invoke(footModel) IsNot Nothing Then
                        If OffsetDistanceSetting.Invoke(docSettings) = DataTables.GetDouble(13) Then
                            offsetMesh = MeshDuplicator.Invoke(FootMeshReader.Invoke(footModel))
                        Else
                            offsetMesh = MeshOffsetter.Invoke(FootMeshReader.Invoke(footModel), OffsetDistanceSetting.Invoke(docSettings))
                            ' For a positive distance the result is kept only if its bounding-box
                            ' X is not below the foot's. For a negative distance it is kept only
                            ' if that X is not above the foot's; otherwise the opposite offset is
                            ' used.
                            If OffsetDistanceSetting.Invoke(docSettings) > DataTables.GetDouble(13) Then
                                If PointXReader2.Invoke(BoundingBoxCurveReader.Invoke(BoundingBoxFactory.Invoke(FootMeshReader.Invoke(footModel), True))) > PointXReader2.Invoke(BoundingBoxCurveReader.Invoke(BoundingBoxFactory.Invoke(offsetMesh, True))) Then offsetMesh = MeshOffsetter.Invoke(FootMeshReader.Invoke(footModel), -OffsetDistanceSetting.Invoke(docSettings))
                            Else
                                If PointXReader2.Invoke(BoundingBoxCurveReader.Invoke(BoundingBoxFactory.Invoke(FootMeshReader.Invoke(footModel), True))) < PointXReader2.Invoke(BoundingBoxCurveReader.Invoke(BoundingBoxFactory.Invoke(offsetMesh, True))) Then offsetMesh = MeshOffsetter.Invoke(FootMeshReader.Invoke(footModel), -OffsetDistanceSetting.Invoke(docSettings))
                            End If
                        End If
                    End If
                End If
                ' lastOffset is updated on every pass, even when no mesh was rebuilt.
                lastOffset = OffsetDistanceSetting.Invoke(docSettings)

                ' The pick is tested against both boundaries with the threshold
                ' SingletonHolder468(lastModel) times DataTables 16. When the pick is within it
                ' and the boundary setting is on, the whole edit is skipped, but the SubD is still
                ' re-added at the end of the pass.
                Dim skipEdit As Boolean = False
                Dim nearLower As Boolean = False
                Dim nearUpper As Boolean = False
                Dim closestUpper, closestLower As Point3d
                If choice = StringTable.GetString(28347) Or choice = StringTable.GetString(28164) Then
                    closestUpper = BrepClosestPoint.Invoke(upperBoundary, pickedPoint)
                    If PointDistance.Invoke(closestUpper, pickedPoint) < SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(16) Then nearUpper = True
                    closestLower = BrepClosestPoint.Invoke(lowerBoundary, pickedPoint)
                    If PointDistance.Invoke(closestLower, pickedPoint) < SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(16) Then nearLower = True
                    If (nearLower Or nearUpper) AndAlso BoundarySetting.Invoke(docSettings) Then skipEdit = True
                End If

                If Not skipEdit Then
                    ' In vertex mode every vertex whose limit-surface point lies within the radius
                    ' of the pick is displaced. Distance is measured on the limit point, but the
                    ' move is applied to the control-net point.
                    If Not ModeSetting.Invoke(docSettings) Then
                        Dim vertexCount As Integer = VertexCountReader.Invoke(SubDVertexList.Invoke(subD))
                        ' VertexFinder is called for each index, and any index without a vertex
                        ' returns Nothing and is skipped.
                        For vertexIndex As Integer = 0 To vertexCount
                            Dim vertex As SubDVertex = VertexFinder.Invoke(SubDVertexList.Invoke(subD), vertexIndex)
                            If vertex IsNot Nothing Then
                                Dim vertexPoint As Point3d = ControlNetPointReader.Invoke(vertex)
                                Dim surfacePoint As Point3d = SurfacePointReader.Invoke(vertex)
                                Dim distance As Double = PointDistance.Invoke(surfacePoint, pickedPoint)
                                If distance < RadiusSetting.Invoke(docSettings) Then
                                    Dim isCrease As Boolean = False
                                    If VertexTagReader.Invoke(vertex) = SubDVertexTag.Crease Then isCrease = True
                                    ' With the crease setting on, crease-tagged vertices are left
                                    ' where they are.
                                    If CreaseSetting.Invoke(docSettings) And isCrease Then
                                        Continue For
                                    End If
                                    ' nearUpper and nearLower are reused per vertex, now measured
                                    ' from the vertex's limit point instead of the pick. A vertex
                                    ' near a boundary is skipped only when both the boundary and
                                    ' crease settings are on.
                                    If choice = StringTable.GetString(28347) Or choice = StringTable.GetString(28164) Then
                                        nearLower = False
                                        nearUpper = False
                                        closestUpper = BrepClosestPoint.Invoke(upperBoundary, surfacePoint)
                                        If PointDistance.Invoke(closestUpper, surfacePoint) < SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(16) Then nearUpper = True
                                        closestLower = BrepClosestPoint.Invoke(lowerBoundary, surfacePoint)
                                        If PointDistance.Invoke(closestLower, surfacePoint) < SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(16) Then nearLower = True
                                        If nearLower Or nearUpper Then
                                            If BoundarySetting.Invoke(docSettings) And CreaseSetting.Invoke(docSettings) Then
                                                Continue For
                                            End If
                                        End If
                                    End If

                                    ' The displacement comes from a profile curve in the XY plane.
                                    ' It runs from height depth at x = DataTables 13 to height
                                    ' DataTables 13 at x = radius, and is built by
                                    ' InnerCurveBuilder with default planes and DataTables 38 at
                                    ' both ends. A vertical line at x = distance cuts the profile,
                                    ' and the Y of the first intersection is the displacement. For
                                    ' example, with radius 10, a vertex 4 units from the pick gets
                                    ' the profile's height at x = 4.
                                    Dim displacement As Double
                                    If Not OffsetSetting.Invoke(docSettings) Then
                                        Dim profileStart As New Point3d(DataTables.GetDouble(13), depth, DataTables.GetDouble(13))
                                        Dim profileEnd As New Point3d(RadiusSetting.Invoke(docSettings), DataTables.GetDouble(13), DataTables.GetDouble(13))
                                        Dim profileCurve As NurbsCurve = InnerCurveBuilder.Invoke(profileStart, profileEnd, DefaultPlaneFactory.Invoke(), DefaultPlaneFactory.Invoke(), DataTables.GetDouble(38), DataTables.GetDouble(38))
                                        Dim cutLine As New Line(New Point3d(distance, DataTables.GetDouble(11), DataTables.GetDouble(13)), New Point3d(distance, DataTables.GetDouble(12), DataTables.GetDouble(13)))
                                        displacement = PointYReader2.Invoke(IntersectionPointReader.Invoke(CurveIntersectionAccess.Invoke(CurveLineIntersector.Invoke(profileCurve, cutLine, DataTables.GetDouble(16), DataTables.GetDouble(16)), 0)))
                                    Else
                                        ' In offset mode the profile's start height is -gap ×
                                        ' factor / DataTables 0. The gap is measured from the
                                        ' preview mesh point to the closest point on offsetMesh,
                                        ' so doubling the factor doubles the starting height. The
                                        ' sign of the result is flipped when the angle between the
                                        ' offset direction and the surface normal exceeds
                                        ' DataTables 13.
                                        Dim meshPoint As MeshPoint = MeshClosestPointFinder.Invoke(previewMesh, surfacePoint, DataTables.GetDouble(17))
                                        Dim normal As Vector3d = MeshNormalEvaluator.Invoke(previewMesh, meshPoint)
                                        Dim offsetPoint As Point3d = MeshClosestPoint.Invoke(offsetMesh, surfacePoint)
                                        Dim offsetDirection As Vector3d = CurveFactory2.Invoke(offsetPoint, MeshPointLocation.Invoke(meshPoint))
                                        Dim gap As Double = PointDistance.Invoke(offsetPoint, MeshPointLocation.Invoke(meshPoint))
                                        Dim scaledDepth As Double = -gap * OffsetFactorSetting.Invoke(docSettings) / DataTables.GetDouble(0)
                                        Dim profileStart As New Point3d(DataTables.GetDouble(13), scaledDepth, DataTables.GetDouble(13))
                                        Dim profileEnd As New Point3d(RadiusSetting.Invoke(docSettings), DataTables.GetDouble(13), DataTables.GetDouble(13))
                                        Dim profileCurve As NurbsCurve = InnerCurveBuilder.Invoke(profileStart, profileEnd, DefaultPlaneFactory.Invoke(), DefaultPlaneFactory.Invoke(), DataTables.GetDouble(38), DataTables.GetDouble(38))
                                        Dim cutLine As New Line(New Point3d(distance, DataTables.GetDouble(11), DataTables.GetDouble(13)), New Point3d(distance, DataTables.GetDouble(12), DataTables.GetDouble(13)))
                                        displacement = PointYReader2.Invoke(IntersectionPointReader.Invoke(CurveIntersectionAccess.Invoke(CurveLineIntersector.Invoke(profileCurve, cutLine, DataTables.GetDouble(16), DataTables.GetDouble(16)), 0)))
                                        If VectorAngleCalculator.Invoke(offsetDirection, normal) > DataTables.GetDouble(13) Then displacement = -displacement
                                    End If

                                    ' For the boundary targets the move depends on which of the
                                    ' boundary and crease settings are on. Each branch scales a
                                    ' direction by the displacement and passes the control-net
                                    ' point and that vector to MidpointCalculator to get newPoint.
                                    If choice = StringTable.GetString(28347) Or choice = StringTable.GetString(28164) Then
                                        If BoundarySetting.Invoke(docSettings) And CreaseSetting.Invoke(docSettings) Then
                                            If nearUpper Then
                                                Continue For
                                            End If
                                            If nearLower Then
                                                Continue For
                                            End If
                                            ' The direction is the preview mesh normal at the
                                            ' vertex's limit point. In offset mode it becomes the
                                            ' direction toward the vertex from the closest
                                            ' offsetMesh point: used as is when its angle to the
                                            ' normal exceeds DataTables 13, unitized otherwise.
                                            Dim meshPoint As MeshPoint = MeshClosestPointFinder.Invoke(previewMesh, surfacePoint, DataTables.GetDouble(17))
                                            Dim normal As Vector3d = MeshNormalEvaluator.Invoke(previewMesh, meshPoint)
                                            Dim moveVector As Vector3d
                                            If OffsetSetting.Invoke(docSettings) Then
                                                Dim offsetPoint As Point3d = MeshClosestPoint.Invoke(offsetMesh, surfacePoint)
                                                Dim offsetDirection As Vector3d = CurveFactory2.Invoke(offsetPoint, surfacePoint)
                                                VectorZeroTest.Invoke(offsetDirection)
                                                If VectorAngleCalculator.Invoke(offsetDirection, normal) > DataTables.GetDouble(13) Then
                                                    normal = offsetDirection
                                                Else
                                                    normal = VectorUnitizer.Invoke(offsetDirection)
                                                End If
                                            End If
                                            moveVector = VectorScaler3.Invoke(displacement, normal)
                                            newPoint = MidpointCalculator.Invoke(vertexPoint, moveVector)
                                        ElseIf BoundarySetting.Invoke(docSettings) And Not CreaseSetting.Invoke(docSettings) Then
                                            If nearUpper Then
                                                Dim meshPoint As MeshPoint = MeshClosestPointFinder.Invoke(previewMesh, pickedPoint, DataTables.GetDouble(17))
                                                Dim normal As Vector3d = MeshNormalEvaluator.Invoke(previewMesh, meshPoint)
                                                Dim moveVector As Vector3d
                                                Dim movedPoint As Point3d
                                                If OffsetSetting.Invoke(docSettings) Then
                                                    Dim offsetPoint As Point3d = MeshClosestPoint.Invoke(offsetMesh, pickedPoint)
                                                    Dim offsetDirection As Vector3d = CurveFactory2.Invoke(offsetPoint, pickedPoint)
                                                    VectorZeroTest.Invoke(offsetDirection)
                                                    If VectorAngleCalculator.Invoke(offsetDirection, normal) > DataTables.GetDouble(13) Then
                                                        normal = offsetDirection
                                                    Else
                                                        normal = VectorUnitizer.Invoke(offsetDirection)
                                                    End If
                                                End If
                                                moveVector = VectorScaler3.Invoke(displacement, normal)
                                                movedPoint = MidpointCalculator.Invoke(vertexPoint, moveVector)
                                                newPoint = BrepClosestPoint.Invoke(upperBoundary, movedPoint)
                                            ElseIf nearLower Then
                                                Dim meshPoint As MeshPoint = MeshClosestPointFinder.Invoke(previewMesh, pickedPoint, DataTables.GetDouble(17))
                                                Dim normal As Vector3d = MeshNormalEvaluator.Invoke(previewMesh, meshPoint)
                                                Dim moveVector As Vector3d
                                                Dim movedPoint As Point3d
                                                If OffsetSetting.Invoke(docSettings) Then
                                                    Dim offsetPoint As Point3d = MeshClosestPoint.Invoke(offsetMesh, pickedPoint)
                                                    Dim offsetDirection As Vector3d = CurveFactory2.Invoke(offsetPoint, pickedPoint)
                                                    VectorZeroTest.Invoke(offsetDirection)
                                                    If VectorAngleCalculator.Invoke(offsetDirection, normal) > DataTables.GetDouble(13) Then
                                                        normal = offsetDirection
                                                    Else
                                                        normal = VectorUnitizer.Invoke(offsetDirection)
                                                    End If
                                                End If
                                                moveVector = VectorScaler3.Invoke(displacement, normal)
                                                movedPoint = MidpointCalculator.Invoke(vertexPoint, moveVector)
                                                newPoint = BrepClosestPoint.Invoke(BrepSelector2.Invoke(FaceExtractor.Invoke(BrepAccess.Invoke(lowerBoundary), 0)), movedPoint)
                                            Else
                                                Dim meshPoint As MeshPoint = MeshClosestPointFinder.Invoke(previewMesh, surfacePoint, DataTables.GetDouble(17))
                                                Dim normal As Vector3d = MeshNormalEvaluator.Invoke(previewMesh, meshPoint)
                                                Dim moveVector As Vector3d
                                                If OffsetSetting.Invoke(docSettings) Then
                                                    Dim offsetPoint As Point3d = MeshClosestPoint.Invoke(offsetMesh, surfacePoint)
                                                    Dim offsetDirection As Vector3d = CurveFactory2.Invoke(offsetPoint, surfacePoint)
                                                    VectorZeroTest.Invoke(offsetDirection)
                                                    If VectorAngleCalculator.Invoke(offsetDirection, normal) > DataTables.GetDouble(13) Then
                                                        normal = offsetDirection
                                                    Else
                                                        normal = VectorUnitizer.Invoke(offsetDirection)
                                                    End If
                                                End If
                                                moveVector = VectorScaler3.Invoke(displacement, normal)
                                                newPoint = MidpointCalculator.Invoke(vertexPoint, moveVector)
                                            End If
                                        ElseIf Not BoundarySetting.Invoke(docSettings) And CreaseSetting.Invoke(docSettings) Then
                                            Dim meshPoint As MeshPoint = MeshClosestPointFinder.Invoke(previewMesh, surfacePoint, DataTables.GetDouble(17))
                                            Dim normal As Vector3d = MeshNormalEvaluator.Invoke(previewMesh, meshPoint)
                                            Dim moveVector As Vector3d
                                            If OffsetSetting.Invoke(docSettings) Then
                                                Dim offsetPoint As Point3d = MeshClosestPoint.Invoke(offsetMesh, surfacePoint)
                                                Dim offsetDirection As Vector3d = CurveFactory2.Invoke(offsetPoint, surfacePoint)
                                                VectorZeroTest.Invoke(offsetDirection)
                                                If VectorAngleCalculator.Invoke(offsetDirection, normal) > DataTables.GetDouble(13) Then
                                                    normal = offsetDirection
                                                Else
                                                    normal = VectorUnitizer.Invoke(offsetDirection)
                                                End If
                                            End If
                                            moveVector = VectorScaler3.Invoke(displacement, normal)
                                            newPoint = MidpointCalculator.Invoke(vertexPoint, moveVector)
                                        ElseIf Not BoundarySetting.Invoke(docSettings) And Not CreaseSetting.Invoke(docSettings) Then
                                            Dim meshPoint As MeshPoint = MeshClosestPointFinder.Invoke(previewMesh, surfacePoint, DataTables.GetDouble(17))
                                            Dim normal As Vector3d = MeshNormalEvaluator.Invoke(previewMesh, meshPoint)
                                            Dim moveVector As Vector3d
                                            If OffsetSetting.Invoke(docSettings) Then
                                                Dim offsetPoint As Point3d = MeshClosestPoint.Invoke(offsetMesh, surfacePoint)
                                                Dim offsetDirection As Vector3d = CurveFactory2.Invoke(offsetPoint, surfacePoint)
                                                VectorZeroTest.Invoke(offsetDirection)
                                                If VectorAngleCalculator.Invoke(offsetDirection, normal) > DataTables.GetDouble(13) Then
                                                    normal = offsetDirection
                                                Else
                                                    normal = VectorUnitizer.Invoke(offsetDirection)
                                                End If
                                            End If
                                            moveVector = VectorScaler3.Invoke(displacement, normal)
                                            newPoint = MidpointCalculator.Invoke(vertexPoint, moveVector)
                                        End If
                                    End If

                                    ' The insert target always moves vertices along the normal or
                                    ' offset direction, with no boundary handling, because it has
                                    ' no boundary breps.
                                    If choice = StringTable.GetString(27706) Then
                                        Dim meshPoint As MeshPoint = MeshClosestPointFinder.Invoke(previewMesh, surfacePoint, DataTables.GetDouble(17))
                                        Dim normal As Vector3d = MeshNormalEvaluator.Invoke(previewMesh, meshPoint)
                                        Dim moveVector As Vector3d
                                        If OffsetSetting.Invoke(docSettings) Then
                                            Dim offsetPoint As Point3d = MeshClosestPoint.Invoke(offsetMesh, surfacePoint)
                                            Dim offsetDirection As Vector3d = CurveFactory2.Invoke(offsetPoint, surfacePoint)
                                            VectorZeroTest.Invoke(offsetDirection)
                                            If VectorAngleCalculator.Invoke(offsetDirection, normal) > DataTables.GetDouble(13) Then
                                                normal = offsetDirection
                                            Else
                                                normal = VectorUnitizer.Invoke(offsetDirection)
                                            End If
                                        End If
                                        moveVector = VectorScaler3.Invoke(displacement, normal)
                                        newPoint = MidpointCalculator.Invoke(vertexPoint, moveVector)
                                    End If

                                    ' The vertex is looked up again by index and moved to
                                    ' newPoint. newPoint is declared at method level, so it holds
                                    ' whatever the branch above last assigned.
                                    VertexMover.Invoke(VertexFinder.Invoke(SubDVertexList.Invoke(subD), vertexIndex), newPoint, True)
                                End If
                            End If
                        Next
                        ' The cache is cleared once after all moves, so the next preview mesh and
                        ' closest-point queries see the edited surface.
                        SubDCacheClearer.Invoke(subD, False)
                    Else
                        ' Sphere mode turns display updates off here and back on at the end of the
                        ' branch, so the scripted steps don't redraw one by one.
                        DisplayRefresher.Invoke(SingletonHolder531.Invoke(doc), False)
                        Dim sphereBrep, cutter As Brep
                        Dim cutterId As Guid
                        ' A sphere brep is built at the pick with the stored sphere radius. The
                        ' copy in cutter is the one that gets clipped and added, while sphereBrep
                        ' stays whole for the crease-pipe test.
                        Dim cutSphere As New Sphere(pickedPoint, SphereRadiusSetting.Invoke(docSettings))
                        sphereBrep = SphereBrepFactory.Invoke(cutSphere)
                        cutter = BrepDuplicator.Invoke(sphereBrep)
                        If choice = StringTable.GetString(28347) Or choice = StringTable.GetString(28164) Then
                            If BoundarySetting.Invoke(docSettings) Then
                                ' With boundary on, the cutter is intersected with upperShell and,
                                ' when that yields more than one piece, the piece whose
                                ' BoundingBoxCurveReader point has the greatest Z (starting from
                                ' DataTables 39) is kept. The kept cutter is then split by
                                ' lowerShell, and the piece with the lowest minimum Z (starting
                                ' from DataTables 17) is kept.
                                Dim pieces As Brep() = BrepIntersector.Invoke(cutter, upperShell, DataTables.GetDouble(16))
                                If pieces.Length > 1 Then
                                    Dim highestZ As Double = DataTables.GetDouble(39)
                                    For Each piece As Brep In pieces
                                        If CoordinateZ.Invoke(BoundingBoxCurveReader.Invoke(BoundingBoxFactory.Invoke(piece, True))) > highestZ Then
                                            cutter = piece
                                            highestZ = CoordinateZ.Invoke(BoundingBoxCurveReader.Invoke(BoundingBoxFactory.Invoke(piece, True)))
                                        End If
                                    Next
                                End If
                                pieces = BrepIntersector.Invoke(cutter, lowerShell, DataTables.GetDouble(16))
                                If pieces.Length > 1 Then
                                    Dim lowestZ As Double = DataTables.GetDouble(17)
                                    For Each piece As Brep In pieces
                                        If CoordinateZ.Invoke(BoundingBoxMin.Invoke(BoundingBoxFactory.Invoke(piece, True))) < lowestZ Then
                                            cutter = piece
                                            lowestZ = CoordinateZ.Invoke(BoundingBoxMin.Invoke(BoundingBoxFactory.Invoke(piece, True)))
                                        End If
                                    Next
                                End If
                                ' With crease off, a crease pipe is built so the sphere cut can
                                ' keep a crease line. Crease-tagged control points below a Z
                                ' threshold are collected, thinned by distance, joined into a
                                ' degree-3 curve and piped with radius SingletonHolder468 ×
                                ' DataTables 40.
                                If Not CreaseSetting.Invoke(docSettings) Then
                                    Dim creasePoints As List(Of Point3d) = PointListFactory.Invoke()
                                    Dim culledPoints As Point3d()
                                    Dim creaseCurve As Curve
                                    Dim pipe As Brep
                                    Dim hits As Brep()
                                    Dim trimmedPipe As Brep
                                    Dim creaseCount As Integer = VertexCountReader.Invoke(SubDVertexList.Invoke(subD))
                                    For creaseIndex As Integer = 0 To creaseCount
                                        Dim creaseVertex As SubDVertex = VertexFinder.Invoke(SubDVertexList.Invoke(subD), creaseIndex)
                                        If creaseVertex IsNot Nothing Then
                                            Dim isCreaseVertex As Boolean = VertexTagReader.Invoke(creaseVertex) = SubDVertexTag.Crease
                                            Dim vertexZ As Double = CoordinateZ.Invoke(ControlNetPointReader.Invoke(creaseVertex))
                                            Dim anchorZ As Double = CoordinateZ.Invoke(AnchorPointReader.Invoke(CurveOwnerLookup.Invoke(lastModel)))
                                            ' The threshold is (anchor Z + the Z of PointReader's
                                            ' point) / DataTables 1, both points taken from
                                            ' CurveOwnerLookup(lastModel). Only vertices that are
                                            ' crease-tagged and under it are kept.
                                            If isCreaseVertex And vertexZ < (anchorZ + CoordinateZ.Invoke(PointReader.Invoke(CurveOwnerLookup.Invoke(lastModel)))) / DataTables.GetDouble(1) Then ListAppender.Invoke(creasePoints, ControlNetPointReader.Invoke(creaseVertex))
                                        End If
                                    Next
                                    culledPoints = PointCuller.Invoke(creasePoints, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(10))
                                    creaseCurve = PointListAccessor.Invoke(culledPoints, 3)
                                    CurveDirectionSetter.Invoke(creaseCurve, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(10))
                                    pipe = PipeFactory.Invoke(creaseCurve, SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(40), True, PipeCapMode.Flat, False, DataTables.GetDouble(16), DataTables.GetDouble(16))(0)
                                    hits = BrepIntersectionChecker.Invoke(pipe, sphereBrep, DataTables.GetDouble(16))
                                    ' When the pipe touches the sphere, it is trimmed against the
                                    ' sphere and added under name 25033. Otherwise pipeId is set
                                    ' to Guid.Empty, which later suppresses the second script.
                                    If hits.Count() > 0 Then
                                        trimmedPipe = BrepTrimmer.Invoke(doc, pipe, sphereBrep)
                                        AttributeNameSetter.Invoke(attributes, StringTable.GetString(25033))
                                        pipeId = MeshBuilder.Invoke(DocumentAccess2.Invoke(doc), trimmedPipe, attributes)
                                    Else
                                        pipeId = Guid.Empty
                                    End If
                                End If
                            End If
                        End If

                        ' choiceLabel is spliced between fixed StringTable fragments to form the
                        ' command script for the chosen target.
                        If choice = StringTable.GetString(28347) Then
                            choiceLabel = StringTable.GetString(24953)
                        ElseIf choice = StringTable.GetString(28164) Then
                            choiceLabel = StringTable.GetString(24797)
                        ElseIf choice = StringTable.GetString(27706) Then
                            choiceLabel = StringTable.GetString(24622)
                        End If
                        ' The cutter is added under name 24632 and the script is run. The SubD is
                        ' then re-read from the document by subDId, because the script may have
                        ' changed it there. TryCast leaves subD as Nothing if that object is not a
                        ' SubD.
                        AttributeNameSetter.Invoke(attributes, StringTable.GetString(24632))
                        cutterId = MeshBuilder.Invoke(DocumentAccess2.Invoke(doc), cutter, attributes)
                        CommandPrompt2.Invoke(StringTable.GetString(30746) & choiceLabel & StringTable.GetString(30830) & creaseText & StringTable.GetString(30526), False)
                        subD = TryCast(DimensionCaster.Invoke(DimensionFactory2.Invoke(DocumentAccess2.Invoke(doc), subDId)), SubD)
                        ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), cutterId, True)

                        ' A second script runs only for the boundary targets with crease off,
                        ' boundary on and a pipe present. upperBoundary is added under name 3876
                        ' for it, the SubD is re-read, and the pipe and boundary ids are handed to
                        ' ObjectAddOperator.
                        If (choice = StringTable.GetString(28347) Or choice = StringTable.GetString(28164)) And Not CreaseSetting.Invoke(docSettings) And BoundarySetting.Invoke(docSettings) And Not GuidComparer.Invoke(pipeId, Guid.Empty) Then
                            AttributeNameSetter.Invoke(attributes, StringTable.GetString(3876))
                            Dim upperId As Guid = MeshBuilder.Invoke(DocumentAccess2.Invoke(doc), upperBoundary, attributes)
                            CommandPrompt2.Invoke(StringTable.GetString(30746) & choiceLabel & StringTable.GetString(3940) & creaseText & StringTable.GetString(3830), False)
                            subD = TryCast(DimensionCaster.Invoke(DimensionFactory2.Invoke(DocumentAccess2.Invoke(doc), subDId)), SubD)
                            ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), pipeId, True)
                            ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), upperId, True)
                        End If
                        DisplayRefresher.Invoke(SingletonHolder531.Invoke(doc), True)
                    End If
                End If

                ' The previous SubD id goes to ObjectAddOperator, the attributes are renamed for
                ' the target, and the edited subD is added again. The new id replaces subDId, so
                ' only the latest id survives the loop.
                ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), subDId, True)
                If choice = StringTable.GetString(28347) Then
                    AttributeNameSetter.Invoke(attributes, StringTable.GetString(24953))
                ElseIf choice = StringTable.GetString(28164) Then
                    AttributeNameSetter.Invoke(attributes, StringTable.GetString(24797))
                ElseIf choice = StringTable.GetString(27706) Then
                    AttributeNameSetter.Invoke(attributes, StringTable.GetString(24622))
                End If
                subDId = SubDAdder.Invoke(DocumentAccess2.Invoke(doc), subD, attributes)
                SingletonHolder572.Invoke(SingletonHolder531.Invoke(doc))
            Loop

            ' The final SubD, a brep converted from it, and its id are written back through the
            ' same four-way slot choice used when reading. This keeps the model's SubD, brep and
            ' id in step.
            If choice = StringTable.GetString(28347) Then
                If Not CurveClassifier.Invoke(lastModel) Then
                    If Not FlagSettingsReader.Invoke(lastModel) Then
                        PrimarySubDWriter.Invoke(lastModel, subD)
                        PrimaryBrepWriter.Invoke(lastModel, SubDBrepConverter.Invoke(subD))
                        PrimaryIdWriter.Invoke(lastModel, subDId)
                    Else
                        PrimaryAltSubDWriter.Invoke(lastModel, subD)
                        PrimaryAltBrepWriter.Invoke(lastModel, SubDBrepConverter.Invoke(subD))
                        PrimaryAltIdWriter.Invoke(lastModel, subDId)
                    End If
                Else
                    If Not FlagSettingsReader.Invoke(lastModel) Then
                        SecondarySubDWriter.Invoke(lastModel, subD)
                        SecondaryBrepWriter.Invoke(lastModel, SubDBrepConverter.Invoke(subD))
                        SecondaryIdWriter.Invoke(lastModel, subDId)
                    Else
                        SecondaryAltSubDWriter.Invoke(lastModel, subD)
                        SecondaryAltBrepWriter.Invoke(lastModel, SubDBrepConverter.Invoke(subD))
                        SecondaryAltIdWriter.Invoke(lastModel, subDId)
                    End If
                End If
            ElseIf choice = StringTable.GetString(28164) Then
                BottomSubDWriter.Invoke(bottomModel, subD)
                BottomBrepWriter.Invoke(bottomModel, SubDBrepConverter.Invoke(subD))
                BottomIdWriter.Invoke(bottomModel, subDId)
            ElseIf choice = StringTable.GetString(27706) Then
                InsertSubDWriter.Invoke(insertModel, subD)
                ObjectAttacher.Invoke(insertModel, SubDBrepConverter.Invoke(subD))
                InsertIdWriter.Invoke(insertModel, subDId)
            End If

            DisplayRefresher.Invoke(SingletonHolder531.Invoke(doc), False)

            ' The bottom target ends here with display restored. The option prompt and all
            ' recalculations below run only for the 28347 and 27706 targets.
            If choice = StringTable.GetString(28164) Then
                DisplayRefresher.Invoke(SingletonHolder531.Invoke(doc), True)
                Return Result.Success
            End If

            ' Each update toggle is offered only when its conditions hold; otherwise its setting
            ' is forced to False. For example, the 27706 target never sees the section toggle, so
            ' SectionSetting becomes False and the section block below is skipped.
            Dim getOption As New GetOption()
            SingletonHolder480.Invoke(getOption, StringTable.GetString(3531))
            SingletonHolder481.Invoke(getOption, True)
            Dim sectionToggle As New OptionToggle(SectionSetting.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), StringTable.GetString(25358), StringTable.GetString(25354))
            If choice = StringTable.GetString(28347) Then
                OptionToggleAdder.Invoke(getOption, StringTable.GetString(3205), sectionToggle)
            Else
                SectionSettingWriter.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()), False)
            End If
            Dim insertToggle As New OptionToggle(InsertUpdateSetting.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), StringTable.GetString(25358), StringTable.GetString(25354))
            ' Because And binds before Or, the test reads as (28347 with insert enabled and
            ' existing) or the 27706 target. Inside it, a true FlagSettingsReader still hides the
            ' toggle and forces the setting to False.
            If choice = StringTable.GetString(28347) And InsertEnabledCheck.Invoke(docSettings) And InsertExistenceCheck.Invoke(insertModel) Or choice = StringTable.GetString(27706) Then
                If Not FlagSettingsReader.Invoke(lastModel) Then
                    OptionToggleAdder.Invoke(getOption, StringTable.GetString(27706), insertToggle)
                Else
                    InsertUpdateSettingWriter.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()), False)
                End If
            Else
                InsertUpdateSettingWriter.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()), False)
            End If
            Dim baseToggle As New OptionToggle(BaseUpdateSetting.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())), StringTable.GetString(25358), StringTable.GetString(25354))
            ' The base toggle needs the 28347 target, a bottom brep, BottomCurveCheck, and
            ' CurveKind equal to DataTables 9.
            If choice = StringTable.GetString(28347) And BrepExistenceCheck.Invoke(bottomModel) And BottomCurveCheck.Invoke(bottomModel) And CurveKind.Invoke(bottomModel) = DataTables.GetDouble(9) Then
                OptionToggleAdder.Invoke(getOption, StringTable.GetString(2997), baseToggle)
            Else
                BaseUpdateSettingWriter.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()), False)
            End If

            ' Option changes just re-prompt. Every other outcome, including cancel, stores the
            ' toggles under the same conditions used to show them. For example, with the 27706
            ' target and the flag true, the insert toggle was hidden and seeded from the False
            ' written above, so False is stored again.
            Do
                Dim optionResult As GetResult = SingletonHolder483.Invoke(getOption)
                If SingletonHolder484.Invoke(getOption) <> Result.Success Then
                    If choice = StringTable.GetString(28347) Then SectionSettingWriter.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()), ToggleValueReader.Invoke(sectionToggle))
                    If choice = StringTable.GetString(28347) And InsertEnabledCheck.Invoke(docSettings) And InsertExistenceCheck.Invoke(insertModel) And Not FlagSettingsReader.Invoke(lastModel) Or choice = StringTable.GetString(27706) Then InsertUpdateSettingWriter.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()), ToggleValueReader.Invoke(insertToggle))
                    If choice = StringTable.GetString(28347) And BrepExistenceCheck.Invoke(bottomModel) And BottomCurveCheck.Invoke(bottomModel) And CurveKind.Invoke(bottomModel) = DataTables.GetDouble(9) Then BaseUpdateSettingWriter.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()), ToggleValueReader.Invoke(baseToggle))
                    Exit Do
                End If
                If optionResult = GetResult.Option Then
                    Continue Do
                Else
                    If choice = StringTable.GetString(28347) Then SectionSettingWriter.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()), ToggleValueReader.Invoke(sectionToggle))
                    If choice = StringTable.GetString(28347) And InsertEnabledCheck.Invoke(docSettings) And InsertExistenceCheck.Invoke(insertModel) And Not FlagSettingsReader.Invoke(lastModel) Or choice = StringTable.GetString(27706) Then InsertUpdateSettingWriter.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()), ToggleValueReader.Invoke(insertToggle))
                    If choice = StringTable.GetString(28347) And BrepExistenceCheck.Invoke(bottomModel) And BottomCurveCheck.Invoke(bottomModel) And CurveKind.Invoke(bottomModel) = DataTables.GetDouble(9) Then BaseUpdateSettingWriter.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()), ToggleValueReader.Invoke(baseToggle))
                    Exit Do
                End If
            Loop

            ' SectionSetting can only be on for the 28347 target. The SubD is converted to a brep
            ' and cut by each of lastModel's six section planes, and the first curve of each cut
            ' is stored. sectionCurves is the output array that each call refills.
            Dim sectionPlane As Plane
            Dim sectionCurves As Curve() = Nothing
            If SectionSetting.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())) Then
                BrepCurveIntersector.Invoke(SubDBrepConverter.Invoke(subD), SectionPlaneReader1.Invoke(lastModel), DataTables.GetDouble(16), sectionCurves, Nothing)
                SectionCurveWriter1.Invoke(lastModel, CurveConverter4.Invoke(sectionCurves(0)))
                BrepCurveIntersector.Invoke(SubDBrepConverter.Invoke(subD), SectionPlaneReader2.Invoke(lastModel), DataTables.GetDouble(16), sectionCurves, Nothing)
                SectionCurveWriter2.Invoke(lastModel, CurveConverter4.Invoke(sectionCurves(0)))
                BrepCurveIntersector.Invoke(SubDBrepConverter.Invoke(subD), SectionPlaneReader3.Invoke(lastModel), DataTables.GetDouble(16), sectionCurves, Nothing)
                SectionCurveWriter3.Invoke(lastModel, CurveConverter4.Invoke(sectionCurves(0)))
                BrepCurveIntersector.Invoke(SubDBrepConverter.Invoke(subD), SectionPlaneReader4.Invoke(lastModel), DataTables.GetDouble(16), sectionCurves, Nothing)
                SectionCurveWriter4.Invoke(lastModel, CurveConverter4.Invoke(sectionCurves(0)))
                BrepCurveIntersector.Invoke(SubDBrepConverter.Invoke(subD), SectionPlaneReader5.Invoke(lastModel), DataTables.GetDouble(16), sectionCurves, Nothing)
                SectionCurveWriter5.Invoke(lastModel, CurveConverter4.Invoke(sectionCurves(0)))
                BrepCurveIntersector.Invoke(SubDBrepConverter.Invoke(subD), SectionPlaneReader6.Invoke(lastModel), DataTables.GetDouble(16), sectionCurves, Nothing)
                SectionCurveWriter6.Invoke(lastModel, CurveConverter4.Invoke(sectionCurves(0)))
                ' The seventh plane sits at the SectionFrameReader point lowered by DataTables 14
                ' in Z, with its normal from FrameVectorCalc.
                Dim sectionOrigin As New Point3d(PointXReader2.Invoke(PointFactory2.Invoke(SectionFrameReader.Invoke(lastModel))), PointYReader2.Invoke(PointFactory2.Invoke(SectionFrameReader.Invoke(lastModel))), CoordinateZ.Invoke(PointFactory2.Invoke(SectionFrameReader.Invoke(lastModel))) - DataTables.GetDouble(14))
                sectionPlane = New Plane(sectionOrigin, FrameVectorCalc.Invoke(SectionFrameReader.Invoke(lastModel)))
                BrepCurveIntersector.Invoke(SubDBrepConverter.Invoke(subD), sectionPlane, DataTables.GetDouble(16), sectionCurves, Nothing)
                SectionCurveWriter7.Invoke(lastModel, CurveConverter4.Invoke(sectionCurves(0)))
            End If

            ' Each measurement of lastModel is passed through SingletonHolder464 with 1 and then
            ' NumberFormatter before being bound to its panel box. The values are read after the
            ' SubD has been persisted, so they reflect the edit.
            Dim panel As BrariRexPanel = SingletonHolder455.Invoke().m_UserControl
            ChartBinder.Invoke(PanelValueBox1.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(MeasurementReader1.Invoke(lastModel), 1)))
            ChartBinder.Invoke(PanelValueBox2.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(SingletonHolder486.Invoke(lastModel), 1)))
            ChartBinder.Invoke(PanelValueBox3.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(SingletonHolder518.Invoke(lastModel), 1)))
            ChartBinder.Invoke(PanelValueBox4.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(AngleCalculator.Invoke(lastModel), 1)))
            ChartBinder.Invoke(PanelValueBox5.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(MeasurementReader2.Invoke(lastModel), 1)))
            ChartBinder.Invoke(PanelValueBox6.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(MeasurementReader3.Invoke(lastModel), 1)))
            ChartBinder.Invoke(PanelValueBox7.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(SingletonHolder502.Invoke(lastModel), 1)))
            ChartBinder.Invoke(PanelValueBox8.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(RatioCalculator.Invoke(lastModel), 1)))
            ChartBinder.Invoke(PanelValueBox9.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(MeasurementReader4.Invoke(lastModel), 1)))
            ChartBinder.Invoke(PanelValueBox10.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(SingletonHolder500.Invoke(lastModel), 1)))
            ' With sections on, box 11 shows the section curve length when that curve exists;
            ' otherwise it shows the outline curve length.
            If SectionSetting.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())) Then
                If SectionCurveReader.Invoke(lastModel) IsNot Nothing Then ChartBinder.Invoke(PanelValueBox11.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(CurveLengthCalculator.Invoke(SectionCurveReader.Invoke(lastModel)), 1)))
            Else
                ChartBinder.Invoke(PanelValueBox11.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(CurveLengthCalculator.Invoke(OutlineCurveReader.Invoke(lastModel)), 1)))
            End If
            ChartBinder.Invoke(PanelValueBox12.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(MeasurementReader5.Invoke(lastModel), 1)))
            ChartBinder.Invoke(PanelValueBox13.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(MeasurementReader6.Invoke(lastModel), 1)))
            ' The girths are computed and written into lastModel first, then read back for
            ' display. Box 11 is bound again here with the fifth girth.
            If SectionSetting.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())) Then
                GirthWriter1.Invoke(lastModel, CurveLengthCalculator.Invoke(GirthCurveReader1.Invoke(lastModel)))
                GirthWriter2.Invoke(lastModel, CurveLengthCalculator.Invoke(GirthCurveReader2.Invoke(lastModel)))
                GirthWriter3.Invoke(lastModel, CurveLengthCalculator.Invoke(GirthCurveReader3.Invoke(lastModel)))
                GirthWriter4.Invoke(lastModel, CurveLengthCalculator.Invoke(GirthCurveReader4.Invoke(lastModel)))
                GirthWriter5.Invoke(lastModel, CurveLengthCalculator.Invoke(GirthCurveReader5.Invoke(lastModel)))
                GirthWriter6.Invoke(lastModel, CurveLengthCalculator.Invoke(GirthCurveReader6.Invoke(lastModel)))
                GirthWriter7.Invoke(lastModel, CurveLengthCalculator.Invoke(GirthCurveReader7.Invoke(lastModel)))
                ChartBinder.Invoke(PanelValueBox14.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(GirthReader1.Invoke(lastModel), 1)))
                ChartBinder.Invoke(PanelValueBox15.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(GirthReader2.Invoke(lastModel), 1)))
                ChartBinder.Invoke(PanelValueBox16.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(GirthReader3.Invoke(lastModel), 1)))
                ChartBinder.Invoke(PanelValueBox17.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(GirthReader4.Invoke(lastModel), 1)))
                ChartBinder.Invoke(PanelValueBox11.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(GirthReader5.Invoke(lastModel), 1)))
                ChartBinder.Invoke(PanelValueBox18.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(GirthReader6.Invoke(lastModel), 1)))
                ChartBinder.Invoke(PanelValueBox19.Invoke(panel), NumberFormatter.Invoke(SingletonHolder464.Invoke(GirthReader7.Invoke(lastModel), 1)))
            End If

            ' For the 28347 target with base update on, the bottom SubD is either re-projected or
            ' rebuilt. And binds before Or, so projection is chosen when (flag on and bottom not
            ' flat) or (last offset differs from DataTables 13 and BottomEdgeCheck holds).
            If BaseUpdateSetting.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())) And choice = StringTable.GetString(28347) Then
                If FlagSettingsReader.Invoke(lastModel) And Not BottomFlatCheck.Invoke(bottomModel) Or LastOffsetReader.Invoke(lastModel) <> DataTables.GetDouble(13) And BottomEdgeCheck.Invoke(bottomModel) Then
                    ' The projection source follows the same flag and classifier split as the SubD
                    ' slots, nested in the opposite order.
                    Dim projectedSubD As SubD
                    If Not FlagSettingsReader.Invoke(lastModel) Then
                        If Not CurveClassifier.Invoke(lastModel) Then
                            projectedSubD = SubDBottomProjector.Invoke(PrimarySubDReader.Invoke(lastModel), BottomProfileReader.Invoke(bottomModel), True)
                        Else
                            projectedSubD = SubDBottomProjector.Invoke(SecondarySubDReader.Invoke(lastModel), BottomProfileReader.Invoke(bottomModel), True)
                        End If
                    Else
                        If Not CurveClassifier.Invoke(lastModel) Then
                            projectedSubD = SubDBottomProjector.Invoke(PrimaryAltSubDReader.Invoke(lastModel), BottomProfileReader.Invoke(bottomModel), True)
                        Else
                            projectedSubD = SubDBottomProjector.Invoke(SecondaryAltSubDReader.Invoke(lastModel), BottomProfileReader.Invoke(bottomModel), True)
                        End If
                    End If
                    ' The projected SubD is meshed at density 4, and the first outline polyline is
                    ' turned into a curve. That curve is extruded along Z by DataTables 34 and
                    ' adjusted by SurfaceSetter with a Z vector of DataTables 11, forming a wall
                    ' for projecting low vertices.
                    Dim projectedMesh As Mesh = SubDMesher.Invoke(projectedSubD, 4)
                    Dim outlines As Polyline() = MeshOutlineBuilder.Invoke(projectedMesh, PlaneFactory2.Invoke())
                    Dim projectionSurface As Surface = SurfaceExtruder.Invoke(PolylineCurveBuilder.Invoke(outlines(0)), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(34)))
                    SurfaceSetter.Invoke(projectionSurface, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(11)))
                    Dim baseAttributes As Object
                    Dim bottomCount As Integer = VertexCountReader.Invoke(SubDVertexList.Invoke(BottomSubDReader.Invoke(bottomModel)))
                    ' Each bottom vertex is compared with the closest point on lastModel's center
                    ' curve. If its limit point is higher, it snaps to the closest point on the
                    ' projected mesh. Otherwise it is projected onto the extruded wall, unless it
                    ' is a smooth vertex within DataTables 21 of the bottom's upper surface.
                    For bottomIndex As Integer = 0 To bottomCount
                        Dim bottomVertex As SubDVertex = VertexFinder.Invoke(SubDVertexList.Invoke(BottomSubDReader.Invoke(bottomModel)), bottomIndex)
                        If bottomVertex IsNot Nothing Then
                            Dim controlPoint As Point3d = ControlNetPointReader.Invoke(bottomVertex)
                            Dim bottomSurfacePoint As Point3d = SurfacePointReader.Invoke(bottomVertex)
                            Dim curveParameter As Double
                            CurveParameterFinder.Invoke(LastCenterCurveReader.Invoke(lastModel), bottomSurfacePoint, curveParameter)
                            Dim curvePoint As Point3d = CurvePointEvaluator.Invoke(LastCenterCurveReader.Invoke(lastModel), curveParameter)
                            If CoordinateZ.Invoke(bottomSurfacePoint) > CoordinateZ.Invoke(curvePoint) Then
                                Dim meshPoint As Point3d = MeshClosestPoint.Invoke(projectedMesh, bottomSurfacePoint)
                                VertexMover.Invoke(bottomVertex, meshPoint, True)
                            Else
                                Dim boundaryPoint As Point3d = BrepClosestPoint.Invoke(BottomUpperSurfaceReader.Invoke(bottomModel), bottomSurfacePoint)
                                Dim gap As Double = PointDistance.Invoke(boundaryPoint, bottomSurfacePoint)
                                Dim tag As SubDVertexTag = VertexTagReader.Invoke(bottomVertex)
                                Dim isSharp As Boolean = False
                                If tag = SubDVertexTag.Crease OrElse tag = SubDVertexTag.Corner Then isSharp = True
                                ' For example, a smooth vertex closer than DataTables 21 to the
                                ' upper surface stays put, while a crease or corner vertex at the
                                ' same distance is projected.
                                If Not (gap < DataTables.GetDouble(21) And Not isSharp) Then
                                    Dim u, v As Double
                                    SurfaceClosestPointSetter.Invoke(projectionSurface, bottomSurfacePoint, u, v)
                                    Dim projectedPoint As Point3d = SurfacePointEvaluator.Invoke(projectionSurface, u, v)
                                    VertexMover.Invoke(bottomVertex, projectedPoint, True)
                                End If
                            End If
                        End If
                    Next
                    ' The cache is cleared before the brep is taken, so the stored bottom brep
                    ' matches the moved vertices. The bottom SubD is then re-added with base
                    ' attributes.
                    SubDCacheClearer.Invoke(BottomSubDReader.Invoke(bottomModel), False)
                    BottomBrepWriter.Invoke(bottomModel, CType(SubDBrepCaster.Invoke(BottomSubDReader.Invoke(bottomModel)), Brep))
                    ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), BottomSubDIdReader.Invoke(bottomModel), True)
                    baseAttributes = BaseAttributesReader.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()))
                    ' baseAttributes is typed Object, so the member named by StringTable 2898 is
                    ' called late-bound with one string argument before the attributes are cast
                    ' back for the add.
                    ComCommandInvoker.Invoke(baseAttributes, Nothing, StringTable.GetString(2898), New Object() {StringTable.GetString(2765)}, Nothing, Nothing)
                    BottomIdWriter.Invoke(bottomModel, SubDAdder.Invoke(DocumentAccess2.Invoke(doc), BottomSubDReader.Invoke(bottomModel), CType(baseAttributes, ObjectAttributes)))
                Else
                    ' Without projection, the bottom curves and surface are rebuilt in that order.
                    ' The edge rebuild runs only when BottomCurveCheck holds on the freshly
                    ' fetched bottom model.
                    BottomCurveRebuilder.Invoke(bottomModel, doc)
                    BottomSurfaceRebuilder.Invoke(bottomModel, doc)
                    If BottomCurveCheck.Invoke(SingletonHolder535.Invoke(SingletonHolder455.Invoke())) Then BottomEdgeRebuilder.Invoke(bottomModel, doc, False)
                End If
            End If

            ' The insert update runs as a fixed sequence of scripts and id lookups. Each
            ' ObjectIdGetter(DocumentObjectLookup(...)) read picks up the object produced by the
            ' script just run, so the order of these steps must be kept.
            If choice = StringTable.GetString(27706) And InsertUpdateSetting.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())) Then
                Dim insertAttributes As Object = InsertAttributesReader.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke()))
                ComCommandInvoker.Invoke(insertAttributes, Nothing, StringTable.GetString(2586), New Object() {StringTable.GetString(2636)}, Nothing, Nothing)
                Dim insertId As Guid = SubDAdder.Invoke(DocumentAccess2.Invoke(doc), InsertSubDReader.Invoke(insertModel), CType(insertAttributes, ObjectAttributes))
                CommandPrompt2.Invoke(StringTable.GetString(2481), True)
                Dim outlineId As Guid = ObjectIdGetter.Invoke(DocumentObjectLookup.Invoke(DocumentAccess2.Invoke(doc)))
                ' The script's object is read as a curve, both the outline and the added insert
                ' are handed to ObjectAddOperator, and the curve is added again with the
                ' attributes after a second late-bound change.
                Dim outlineCurve As Curve = TryCast(DimensionCaster.Invoke(DimensionFactory2.Invoke(DocumentAccess2.Invoke(doc), outlineId)), Curve)
                ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), outlineId, True)
                ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), insertId, True)
                ComCommandInvoker.Invoke(insertAttributes, Nothing, StringTable.GetString(2898), New Object() {StringTable.GetString(2210)}, Nothing, Nothing)
                outlineId = ObjectFactory.Invoke(DocumentAccess2.Invoke(doc), outlineCurve, CType(insertAttributes, ObjectAttributes))
                ' The offset distance is SingletonHolder468(lastModel) × DataTables 14. It goes
                ' through SingletonHolder464 with 1 and TextFormatter before being placed between
                ' the script fragments 2274 and 2112.
                Dim offsetDistance As Double = SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(14)
                Dim script As String = StringTable.GetString(2274) & TextFormatter.Invoke(SingletonHolder464.Invoke(offsetDistance, 1)) & StringTable.GetString(2112)
                CommandPrompt2.Invoke(script, True)
                Dim offsetId As Guid = ObjectIdGetter.Invoke(DocumentObjectLookup.Invoke(DocumentAccess2.Invoke(doc)))
                ' The object produced by the offset script is read as a SubD and set on the
                ' insert. Its id and the outline's id are then handed to ObjectAddOperator.
                InsertSubDSetter.Invoke(insertModel, TryCast(DimensionCaster.Invoke(DimensionFactory2.Invoke(DocumentAccess2.Invoke(doc), offsetId)), SubD))
                ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), offsetId, True)
                ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), outlineId, True)
                Dim insertCurves As Curve() = Nothing
                Dim splitPieces As Brep()
                ' The insert shell is intersected with lastModel's primary or secondary SubD,
                ' chosen by CurveClassifier, and split by it. The first intersection curve becomes
                ' the insert curve, which is then replaced by CurveOffsetter's result.
                If Not CurveClassifier.Invoke(lastModel) Then
                    BrepBrepIntersector.Invoke(SubDBrepConverter.Invoke(InsertShellReader.Invoke(insertModel)), SubDBrepConverter.Invoke(PrimarySubDReader.Invoke(lastModel)), DataTables.GetDouble(16), insertCurves, Nothing)
                    splitPieces = BrepSplitter.Invoke(SubDBrepConverter.Invoke(InsertShellReader.Invoke(insertModel)), SubDBrepConverter.Invoke(PrimarySubDReader.Invoke(lastModel)), DataTables.GetDouble(16))
                Else
                    BrepBrepIntersector.Invoke(SubDBrepConverter.Invoke(InsertShellReader.Invoke(insertModel)), SubDBrepConverter.Invoke(SecondarySubDReader.Invoke(lastModel)), DataTables.GetDouble(16), insertCurves, Nothing)
                    splitPieces = BrepSplitter.Invoke(SubDBrepConverter.Invoke(InsertShellReader.Invoke(insertModel)), SubDBrepConverter.Invoke(SecondarySubDReader.Invoke(lastModel)), DataTables.GetDouble(16))
                End If
                InsertCurveWriter.Invoke(insertModel, CurveConverter4.Invoke(insertCurves(0)))
                InsertCurveWriter.Invoke(insertModel, CurveOffsetter.Invoke(InsertCurveReader.Invoke(insertModel), DataTables.GetInt(3), 3, False))
                ' Of the first two split pieces, the one whose BoundingBoxCurveReader point has
                ' the smaller X is attached to the insert.
                If PointXReader2.Invoke(BoundingBoxCurveReader.Invoke(BoundingBoxFactory.Invoke(splitPieces(0), True))) < PointXReader2.Invoke(BoundingBoxCurveReader.Invoke(BoundingBoxFactory.Invoke(splitPieces(1), True))) Then
                    ObjectAttacher.Invoke(insertModel, splitPieces(0))
                Else
                    ObjectAttacher.Invoke(insertModel, splitPieces(1))
                End If
                ' The insert's brep is quad-remeshed using lastModel's target count, with the flag
                ' set True and size 0. It is then turned into a SubD that creases at mesh creases
                ' and keeps convex mesh corners, and that SubD replaces the insert SubD.
                Dim remeshParameters As New QuadRemeshParameters()
                TargetQuadCountSetter.Invoke(remeshParameters, RemeshCountReader.Invoke(lastModel))
                RemeshFlagSetter.Invoke(remeshParameters, True)
                RemeshSizeSetter.Invoke(remeshParameters, 0)
                Dim remeshed As Mesh
                Dim creationOptions As New SubDCreationOptions()
                CreaseOptionFlagSetter.Invoke(creationOptions, True)
                InteriorCreaseSetter.Invoke(creationOptions, SubDCreationOptions.InteriorCreaseOption.AtMeshCrease)
                ConvexCornerSetter.Invoke(creationOptions, SubDCreationOptions.ConvexCornerOption.AtMeshCorner)
                TargetQuadCountSetter.Invoke(remeshParameters, RemeshCountReader.Invoke(lastModel))
                remeshed = QuadRemesher.Invoke(BrepConverter.Invoke(insertModel), remeshParameters, Nothing)
                InsertSubDWriter.Invoke(insertModel, SubDFromMesh.Invoke(remeshed, creationOptions))
                ' After the new insert SubD is stored, the edited SubD's id goes to
                ' ObjectAddOperator and the insert is refreshed and redrawn.
                ObjectAddOperator.Invoke(DocumentAccess2.Invoke(doc), subDId, True)
                InsertRefresher.Invoke(insertModel, doc)
                InsertRedrawer.Invoke(insertModel, doc, False)
                ' Objects named 24622, the name given to insert SubDs in the edit loop, are
                ' enumerated. When more than one exists, the one with the shortest bounding-box
                ' diagonal is kept and the rest are deleted, with deletedCount tallying successful
                ' deletions.
                Dim filter As New ObjectEnumeratorSettings()
                ObjectFilterSetter.Invoke(filter, StringTable.GetString(24622))
                Dim found As List(Of RhinoObject) = ObjectEnumeratorBuilder.Invoke(DocumentAccess2.Invoke(doc), filter).ToList()
                Dim closestPoint As Point3d
                Dim guideCurve As Curve
                If ListCounter.Invoke(found) > 1 Then
                    Dim smallest As RhinoObject = found.OrderBy(Function(obj) VectorLength.Invoke(BoundingBoxDiagonal.Invoke(BoundingBoxFactory.Invoke(DimensionCaster.Invoke(obj), True)))).First()
                    Dim deletedCount As Integer = 0
                    For Each item As RhinoObject In found
                        If GuidInequalityCheck.Invoke(ObjectIdGetter.Invoke(item), ObjectIdGetter.Invoke(smallest)) Then
                            If ObjectDeleter.Invoke(DocumentAccess2.Invoke(doc), item, True) Then deletedCount += 1
                        End If
                    Next
                End If
                ' A three-point guide is built around the point on the insert curve closest to the
                ' insert anchor. For example, with closest point (5,2,1) and k =
                ' SingletonHolder468 × DataTables 33, the points are (5−k,2,1), (5,2,1) and
                ' (5+k,2,1). They are interpolated with degree 3, uniform knots and zero end
                ' tangents, and the fit against the insert curve is stored.
                Dim guideParameter As Double
                CurveParameterFinder.Invoke(InsertCurveReader.Invoke(insertModel), AnchorPointReader.Invoke(InsertAnchorReader.Invoke(insertModel)), guideParameter)
                closestPoint = CurvePointEvaluator.Invoke(InsertCurveReader.Invoke(insertModel), guideParameter)
                Dim guidePoints As Point3d() = {
                    New Point3d(PointXReader2.Invoke(closestPoint) - SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(33), PointYReader2.Invoke(closestPoint), CoordinateZ.Invoke(closestPoint)),
                    closestPoint,
                    New Point3d(PointXReader2.Invoke(closestPoint) + SingletonHolder468.Invoke(lastModel) * DataTables.GetDouble(33), PointYReader2.Invoke(closestPoint), CoordinateZ.Invoke(closestPoint))
                }
                guideCurve = CurveInterpolator.Invoke(guidePoints, 3, CurveKnotStyle.Uniform, New Vector3d(), New Vector3d())
                InsertGuideWriter.Invoke(insertModel, CurveFitter.Invoke(doc, InsertCurveReader.Invoke(insertModel), CType(guideCurve, NurbsCurve), True))
            End If

            ' For the 28347 target with insert update on, the insert is refreshed, the curves are
            ' rebuilt with the given flag set, and the insert is redrawn so it follows the new
            ' SubD.
            If choice = StringTable.GetString(28347) And InsertUpdateSetting.Invoke(SingletonHolder476.Invoke(SingletonHolder455.Invoke())) Then
                InsertRefresher.Invoke(insertModel, doc)
                CurveBuilder.Invoke(doc, False, False, False, True, True, False, False, False, True, False)
                InsertRedrawer.Invoke(insertModel, doc, False)
            End If

            ' Display updates switched off at the start of persisting are restored, and the view
            ' is redrawn before reporting Success.
            DisplayRefresher.Invoke(SingletonHolder531.Invoke(doc), True)
            SingletonHolder572.Invoke(SingletonHolder531.Invoke(doc))
            Return Result.Success
        End Function

    End Class
End Namespace
