' Runs one build pass over the last, insert and bottom objects of a Rhino document, then finishes,
' validates and either commits or saves them, and shows their measurements on the form's panel.
' The shared objects come from the same instance holder at the start. Their numeric properties are
' captured into dictionaries, the entities are cleared, and the values are written back by member
' name before a refresh. Update flags are then worked out from the arguments and the stored
' document settings. Those flags gate each rebuild, finish, validation and save step, always in
' the order last, insert, bottom. A failing step shows a message box and returns at once.
Imports Rhino
Imports Rhino.Geometry

Partial Friend NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early exit returns DataTables.GetInt(0) &lt;&gt; 0, while the single completion return
    ''' uses entry 2. A caller can tell a finished run from an aborted one only through that
    ''' difference. keepFlange is passed only to RebuildFlange and insertOption only to BuildSide.
    ''' rebuildFlange, rebuildInsertSide and rebuildBottomEdge are ByVal, and the function may
    ''' overwrite them locally from the derived update flags.
    ''' </summary>
    Friend Shared Function RunBrariRexBuild(doc As RhinoDoc, reuseSettings As Boolean, rebuildLast As Boolean, rebuildFlange As Boolean, rebuildInsert As Boolean, rebuildInsertSide As Boolean, rebuildBottom As Boolean, rebuildBottomEdge As Boolean, keepFlange As Boolean, keepValues As Boolean, insertOption As Boolean) As Boolean
        Dim renderMaterial As Rhino.Render.GroundPlane = Nothing
        ' These locals are fetched once, but later steps often call the same getters again instead
        ' of using the locals. A change to what a getter returns during the run would make the two
        ' references disagree.
        Dim passend As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
        Dim articel As Foot = SingletonHolder479.GetFoot(SingletonHolder455.GetInstance())
        Dim play As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
        Dim Unterboden As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())
        ' Fetched by the same call as Unterboden. It is passed only to RebuildBottom and
        ' RebuildEdge, while finishing, validation, committing and saving all use Unterboden.
        Dim Unterboden2 As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())
        Dim Schichtinfo As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())

        ' The comparison of the current language with string 68671 appears throughout the method.
        ' Each console message below is written only when that comparison result equals table
        ' entry 0, and here it also gates the view change.
        If SingletonHolder574.CompareStrings(SingletonHolder573.GetLanguage(SingletonHolder455.GetInstance()), StringTable.GetString(68671), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then ViewSetter.SetView(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)

        ' The Finally clause releases renderMaterial even when the lookup, reparenting or
        ' colouring throws. If GetMaterial itself throws, Release receives the Nothing it was
        ' initialised to.
        Try
            renderMaterial = SingletonHolder34.GetMaterial(SingletonHolder33.GetMaterialIndex(ShapeLookup.GetLeatherName(SingletonHolder455.GetInstance())))
            SingletonHolder35.ChangeParent(renderMaterial, CType(DataTables.GetInt(4), Rhino.Render.RenderContent.ChangeContexts))
            MaterialColorSetter.SetColor(renderMaterial, DataTables.GetInt(2) <> 0)
        Finally
            SingletonHolder36.Release(renderMaterial)
        End Try

        ' And and Or do not short-circuit, so all three shoe-type comparisons run even when the
        ' foot flag is inactive. The mesh step runs when the flag is active and the shoe type
        ' matches any of strings 68656, 68663 or 68623.
        If FlagCheck.IsActive(Schichtinfo) And (SingletonHolder574.CompareStrings(DocumentSettingsReader.GetShoeType(Schichtinfo), StringTable.GetString(68656), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.CompareStrings(DocumentSettingsReader.GetShoeType(Schichtinfo), StringTable.GetString(68663), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.CompareStrings(DocumentSettingsReader.GetShoeType(Schichtinfo), StringTable.GetString(68623), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0)) Then
            Try
                ' The object found through the foot's reference is cast with TryCast, so a
                ' non-mesh result passes Nothing to SetMesh. Any exception from the lookup, cast
                ' or setter is caught here and the build carries on.
                MeshStoreWriter.SetMesh(SingletonHolder479.GetFoot(SingletonHolder455.GetInstance()), TryCast(DimensionCaster.Resolve(DimensionFactory2.Find(DocumentAccess2.GetObjectTable(doc), FootReferenceReader.GetReference(SingletonHolder479.GetFoot(SingletonHolder455.GetInstance())))), Mesh))
            Catch ex As Exception
            End Try
        End If

        ' An update value equal to table double 13 triggers a recomputation. Here the body is
        ' reset from the real body, and on the next line body X is recomputed as body Y times the
        ' factor looked up by the last's factor key.
        If SingletonHolder468.GetBodyUpdate(passend) = DataTables.GetDouble(13) Then PointAdder2.SetBody(passend, LastBodyReader.GetRealBody(passend))
        If CurveScaleReader.GetScaleUpdate(passend) = DataTables.GetDouble(13) Then SingletonHolder522.SetBodyX(passend, SingletonHolder518.GetBodyY(passend) * SingletonHolder520.GetFactor(SingletonHolder519.GetFactorKey(passend)))

        ' Shown X and Y are both reset to -1 only when the shift index and the shift count each
        ' equal table entry 0.
        If IndexResolver.GetShiftIndex(passend) = DataTables.GetInt(0) And CountResolver.GetShiftCount(passend) = DataTables.GetInt(0) Then
            ItemWriter.SetShownX(passend, -1)
            SlotFlagWriter.SetShownY(passend, -1)
        End If

        ' The If(flag, 1, 0) = DataTables.GetInt(0) pattern used here and below turns a Boolean
        ' into 0 or 1 and compares it with table entry 0. The last and insert data are reloaded
        ' only when that test passes, and each reload also needs its own rebuild flag.
        If If(keepValues, 1, 0) = DataTables.GetInt(0) Then
            If rebuildLast Then LastDataLoader.Load(passend, DataTables.GetInt(0) <> 0)
            If rebuildInsert Then InsertDataLoader.Load(play, DataTables.GetInt(0) <> 0)
        End If

        ' Cleaning the last comes before linking the insert to it and before converting the bottom
        ' curves against it. Both later calls therefore see the cleaned last.
        SingletonHolder505.Clean(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))
        InsertLinker.Link(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()), SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))
        CurveConverter.Convert(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))

        ' Four snapshots are taken before EntityRemover, EntityHider and the two Write calls run.
        ' Whatever those calls reset is written back from the snapshots afterwards. lastTexts
        ' holds Double values as well.
        Dim lastValues As Dictionary(Of String, Double) = DictionaryFactory.Create()
        DimensionCollector.Collect(passend, lastValues)
        Dim lastTexts As Dictionary(Of String, Double) = DictionaryFactory.Create()
        DocumentLookup.Collect(passend, lastTexts)
        Dim insertValues As Dictionary(Of String, Double) = DictionaryFactory.Create()
        InsertValueCollector.Collect(play, insertValues)
        Dim bottomValues As Dictionary(Of String, Double) = DictionaryFactory.Create()
        ResultFiller.Fill(Unterboden, bottomValues)

        ' Removal and hiding act on the last, while the insert and bottom are rewritten. All four
        ' calls sit between capture and replay, so moving them after the replay loops would
        ' discard the restored values.
        EntityRemover.Remove(passend)
        EntityHider.Hide(passend)
        SectionWriter.Write(play)
        CurveWriter2.Write(Unterboden)

        ' Each captured value is written back through a late-bound call on the member named by its
        ' key, using the call type from table entry 9. Entries equal to table double 13 are
        ' skipped. The argument array's upper bound is entry 2 minus one, and the value goes into
        ' slot entry 0.
        For Each pair As KeyValuePair(Of String, Double) In lastValues
            If If(pair.Value = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                Dim args(DataTables.GetInt(2) - 1) As Object
                args(DataTables.GetInt(0)) = pair.Value
                MemberInvoker.Invoke(passend, pair.Key, CType(DataTables.GetInt(9), CallType), args)
            End If
        Next
        ' Also replayed onto the last and after lastValues. A key present in both dictionaries
        ' ends up with the lastTexts value.
        For Each pair As KeyValuePair(Of String, Double) In lastTexts
            If If(pair.Value = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                Dim args(DataTables.GetInt(2) - 1) As Object
                args(DataTables.GetInt(0)) = pair.Value
                MemberInvoker.Invoke(passend, pair.Key, CType(DataTables.GetInt(9), CallType), args)
            End If
        Next
        ' Insert values go back onto play and bottom values onto Unterboden, using the same skip
        ' rule and call type as the last's values.
        For Each pair As KeyValuePair(Of String, Double) In insertValues
            If If(pair.Value = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                Dim args(DataTables.GetInt(2) - 1) As Object
                args(DataTables.GetInt(0)) = pair.Value
                MemberInvoker.Invoke(play, pair.Key, CType(DataTables.GetInt(9), CallType), args)
            End If
        Next
        For Each pair As KeyValuePair(Of String, Double) In bottomValues
            If If(pair.Value = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                Dim args(DataTables.GetInt(2) - 1) As Object
                args(DataTables.GetInt(0)) = pair.Value
                MemberInvoker.Invoke(Unterboden, pair.Key, CType(DataTables.GetInt(9), CallType), args)
            End If
        Next

        ' Marking and refreshing happen only after all four replays, so the refreshed entities
        ' reflect the restored property values.
        EntityMarker.Mark(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))
        SingletonHolder504.Refresh(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))
        InsertRefresher.Refresh(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()))
        BottomRefresher.Refresh(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()))

        ' When the last's flag is enabled, the document settings flag is set to table entry 2.
        ' Nothing here clears it when the last's flag is disabled.
        If FlagSettingsReader.IsEnabled(passend) Then SettingsFlagWriter.SetFlag(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)

        ' updateLast has no initializer, but every branch of the If below assigns it before it is
        ' read. The other three flags start at table entry 0.
        Dim updateLast As Boolean
        Dim updateInsert As Boolean = DataTables.GetInt(0) <> 0
        Dim updateBottom As Boolean = DataTables.GetInt(0) <> 0
        Dim updateInsertManual As Boolean = DataTables.GetInt(0) <> 0

        ' With reuseSettings, the stored state decides the path. If it compares equal through
        ' FlagEvaluator, the stored action string is tested separately against strings 68632,
        ' 68637 and 68628, setting last, insert and bottom updates. Otherwise the updates come
        ' from the objects' own state.
        If reuseSettings Then
            If FlagEvaluator.AreEqual(BrepSelector.GetStoredState(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0) Then
                If SingletonHolder574.CompareStrings(SettingsActionReader.GetAction(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(68632), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                    updateLast = DataTables.GetInt(2) <> 0
                    If FlagSettingsReader.IsEnabled(passend) Then updateInsert = DataTables.GetInt(2) <> 0
                Else
                    updateLast = DataTables.GetInt(0) <> 0
                End If
                ' This test assigns updateInsert and updateInsertManual in both branches. Its
                ' outcome therefore decides them regardless of what the 68632 test did above.
                If SingletonHolder574.CompareStrings(SettingsActionReader.GetAction(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(68637), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                    updateInsert = DataTables.GetInt(2) <> 0
                    If ConditionCheck.IsManual(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) Then updateInsertManual = DataTables.GetInt(2) <> 0
                Else
                    updateInsert = DataTables.GetInt(0) <> 0
                    updateInsertManual = DataTables.GetInt(0) <> 0
                End If
                If SingletonHolder574.CompareStrings(SettingsActionReader.GetAction(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(68628), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                    updateBottom = DataTables.GetInt(2) <> 0
                Else
                    updateBottom = DataTables.GetInt(0) <> 0
                End If
            Else
                ' When the stored state does not match, the last is always updated. Insert, bottom
                ' and manual-insert updates follow pending insert changes, an existing bottom
                ' shape and the last's manual condition.
                updateLast = DataTables.GetInt(2) <> 0
                If InsertChecker.HasChanges(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())) Then updateInsert = DataTables.GetInt(2) <> 0
                If BrepExistenceCheck.HasShape(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())) Then updateBottom = DataTables.GetInt(2) <> 0
                If ConditionCheck.IsManual(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) Then updateInsertManual = DataTables.GetInt(2) <> 0
            End If
            ' Applies after either reuse branch. The extended settings flag, compared against
            ' entries 2 and 0, is joined with the last's flag, and the result can switch
            ' updateInsert on.
            If DocumentStateChecker.ToBoolean(ObjectCombiner.Join(ValueAdapter.Compare(ExtendedFlagReader.GetFlag(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0), FlagSettingsReader.IsEnabled(passend))) Then updateInsert = DataTables.GetInt(2) <> 0
        Else
            ' Without reuseSettings, the last is always updated, and the insert is updated when
            ' either the last's flag is enabled or the insert reports changes.
            updateLast = DataTables.GetInt(2) <> 0
            If FlagSettingsReader.IsEnabled(passend) Then updateInsert = DataTables.GetInt(2) <> 0
            If InsertChecker.HasChanges(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())) Then updateInsert = DataTables.GetInt(2) <> 0
            If BrepExistenceCheck.HasShape(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())) Then updateBottom = DataTables.GetInt(2) <> 0
            If ConditionCheck.IsManual(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) Then updateInsertManual = DataTables.GetInt(2) <> 0
        End If

        ' These lines can only set the rebuild parameters to table entry 2; they never reset them.
        ' A flag the caller passed in can be switched on here by the update state combined with
        ' the extended settings flag.
        If DocumentStateChecker.ToBoolean(ObjectCombiner.Join(updateLast, ValueAdapter.Compare(ExtendedFlagReader.GetFlag(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0))) Then
            rebuildFlange = DataTables.GetInt(2) <> 0
            If FlagSettingsReader.IsEnabled(passend) Then rebuildInsertSide = DataTables.GetInt(2) <> 0
        End If
        ' The side rebuild is forced only when the insert update and the extended flag test
        ' combine and the side or seam flag is set, matching the condition that later gates
        ' SideBuilder.
        If DocumentStateChecker.ToBoolean(ObjectCombiner.Join(ObjectCombiner.Join(updateInsert, ValueAdapter.Compare(ExtendedFlagReader.GetFlag(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)), SideFlagReader.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Or SeamFlagReader.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))) Then rebuildInsertSide = DataTables.GetInt(2) <> 0
        If DocumentStateChecker.ToBoolean(ObjectCombiner.Join(ObjectCombiner.Join(updateBottom, ValueAdapter.Compare(ExtendedFlagReader.GetFlag(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)), BottomFlagReader.IsSet(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())))) Then rebuildBottomEdge = DataTables.GetInt(2) <> 0

        ' Each update removes its own key from the stored action list. Every line reads the
        ' current actions again before removing, so with all three updates set, all three keys are
        ' removed in turn.
        If updateLast Then SingletonHolder39.SetActions(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), TextConverter.ToText(ActionRemover.Remove(SingletonHolder37.GetActions(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), SingletonHolder38.GetLastKey(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))))
        If updateInsert Then SingletonHolder39.SetActions(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), TextConverter.ToText(ActionRemover.Remove(SingletonHolder37.GetActions(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), SingletonHolder40.GetInsertKey(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))))
        If updateBottom Then SingletonHolder39.SetActions(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), TextConverter.ToText(ActionRemover.Remove(SingletonHolder37.GetActions(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), SingletonHolder41.GetBottomKey(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))))

        ' Only outside reuseSettings, the active viewport is marked with table double 54. The
        ' nested If yields entry 0 when there is no active view, so a missing view or an already
        ' marked viewport skips marking.
        If If(reuseSettings, 1, 0) = DataTables.GetInt(0) Then
            Dim view As Rhino.Display.RhinoView = ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))
            If If(view Is Nothing, DataTables.GetInt(0), If(If(ViewportChecker.IsMarked(ViewHandleResolver.GetViewport(view)), 1, 0) = DataTables.GetInt(0), 1, 0)) <> 0 Then ViewportMarker.Mark(ViewHandleResolver.GetViewport(view), DataTables.GetInt(2) <> 0, DataTables.GetDouble(54))
        End If

        ' The redraw happens before any rebuild, so the cleared and replayed state is shown even
        ' if a later step aborts.
        DocumentRedrawer.Redraw(doc)

        ' Pre-validation of the last runs whenever it reports a pending check, independent of
        ' updateLast. Only a passing validation clears the pending flag, so a failure leaves it
        ' set for the next run.
        If SingletonHolder42.NeedsCheck(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) Then
            If If(SingletonHolder43.Validate(passend, doc), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(68713), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                Return DataTables.GetInt(0) <> 0
            End If
            SingletonHolder44.SetNeedsCheck(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If

        ' In debug mode each builder is called without a Try, so its exception reaches the caller.
        ' Otherwise the exception is caught and the method returns early. This same pattern guards
        ' every rebuild below.
        If updateLast Then
            If rebuildLast Then
                If SingletonHolder574.CompareStrings(SingletonHolder573.GetLanguage(SingletonHolder455.GetInstance()), StringTable.GetString(68671), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then ConsoleOutput.WriteLine(StringTable.GetString(68679))
                If SingletonHolder45.IsDebugMode(SingletonHolder455.GetInstance()) Then
                    SingletonHolder46.RebuildLast(passend, doc)
                Else
                    Try
                        SingletonHolder46.RebuildLast(passend, doc)
                    Catch ex As Exception
                        Return DataTables.GetInt(0) <> 0
                    End Try
                End If
            End If
            If rebuildFlange Then
                If SingletonHolder574.CompareStrings(SingletonHolder573.GetLanguage(SingletonHolder455.GetInstance()), StringTable.GetString(68671), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then ConsoleOutput.WriteLine(StringTable.GetString(68525))
                If SingletonHolder45.IsDebugMode(SingletonHolder455.GetInstance()) Then
                    SingletonHolder47.RebuildFlange(passend, doc, keepFlange)
                Else
                    Try
                        SingletonHolder47.RebuildFlange(passend, doc, keepFlange)
                    Catch ex As Exception
                        ' A flange failure commits the last before returning, unlike the other
                        ' caught failures, which return without committing anything.
                        LastCommitter.Commit(passend, doc, DataTables.GetInt(0) <> 0)
                        Return DataTables.GetInt(0) <> 0
                    End Try
                End If
            End If
        End If

        ' The insert pre-check depends only on the insert's pending-check flag, not on
        ' updateInsert. A failure here stops the run before any insert geometry is cut.
        If FlagChecker.NeedsCheck(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())) Then
            If SingletonHolder574.CompareStrings(SingletonHolder573.GetLanguage(SingletonHolder455.GetInstance()), StringTable.GetString(68671), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then ConsoleOutput.WriteLine(StringTable.GetString(68539))
            If If(ConflictChecker.Validate(play, doc), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(68487), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                Return DataTables.GetInt(0) <> 0
            End If
            ConflictResolver.SetNeedsCheck(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        End If

        If updateInsert Or updateInsertManual Then
            Dim combinedBrep As Brep
            ' The template is the first brep from extruding the last's outline along a vector
            ' built from table doubles 13, 13 and 51. It is joined with the sole, both sides and
            ' the heel at tolerance double 21.
            Dim templateBrep As Brep = BrepSelector2.GetFirst(SurfaceExtruder.Extrude(CurveCollector.GetOutline(passend), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(51))))
            Dim target As Last = passend
            ' The array's upper bound is entry 6 minus one, and the five parts go into the slots
            ' given by entries 0, 2, 4, 1 and 5. Only the first brep of the join result is stored
            ' as the combined brep, which is then merged and read back for cutting.
            Dim parts(DataTables.GetInt(6) - 1) As Brep
            parts(DataTables.GetInt(0)) = SoleBrepReader.GetSole(passend)
            parts(DataTables.GetInt(2)) = LeftSideBrepReader.GetSide(passend)
            parts(DataTables.GetInt(4)) = RightSideBrepReader.GetSide(passend)
            parts(DataTables.GetInt(1)) = HeelBrepReader.GetHeel(passend)
            parts(DataTables.GetInt(5)) = templateBrep
            ' Building, joining and merging happen outside any Try. An exception here reaches the
            ' caller even when debug mode is off.
            SingletonHolder48.SetCombined(target, BrepJoiner.Join(parts, DataTables.GetDouble(21))(DataTables.GetInt(0)))
            BrepMerger.Merge(SingletonHolder49.GetCombined(passend), DataTables.GetDouble(21))
            combinedBrep = SingletonHolder49.GetCombined(passend)
            ' The insert offset limit is checked after the combined brep is built but before
            ' cutting. An offset above table double 64 aborts the run with a message.
            If InsertOffsetReader.GetOffset(play) > DataTables.GetDouble(64) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(68576), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                Return DataTables.GetInt(0) <> 0
            End If
            If SingletonHolder574.CompareStrings(SingletonHolder573.GetLanguage(SingletonHolder455.GetInstance()), StringTable.GetString(68671), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then ConsoleOutput.WriteLine(StringTable.GetString(68453))
            If SingletonHolder45.IsDebugMode(SingletonHolder455.GetInstance()) Then
                InsertCutter.Cut(play, doc, combinedBrep)
            Else
                Try
                    InsertCutter.Cut(play, doc, combinedBrep)
                Catch ex As Exception
                    Return DataTables.GetInt(0) <> 0
                End Try
            End If

            ' The side build needs both rebuildInsertSide and a side or seam flag. The overlap
            ' build is added only when the last's flag is enabled, inside the same Try, so an
            ' overlap failure also aborts.
            If rebuildInsertSide And (SideFlagReader.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Or SeamFlagReader.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) Then
                If SingletonHolder574.CompareStrings(SingletonHolder573.GetLanguage(SingletonHolder455.GetInstance()), StringTable.GetString(68671), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then ConsoleOutput.WriteLine(StringTable.GetString(68429))
                If SingletonHolder45.IsDebugMode(SingletonHolder455.GetInstance()) Then
                    SideBuilder.Build(play, doc)
                    If FlagSettingsReader.IsEnabled(passend) Then SideOverlapBuilder.Build(play, doc)
                Else
                    Try
                        SideBuilder.Build(play, doc)
                        If FlagSettingsReader.IsEnabled(passend) Then SideOverlapBuilder.Build(play, doc)
                    Catch ex As Exception
                        Return DataTables.GetInt(0) <> 0
                    End Try
                End If
            End If

            ' This second side step depends only on the side flag. With the side flag and
            ' rebuildInsertSide both set, SideBuilder.Build and BuildSide both run and the same
            ' console message is written twice.
            If SideFlagReader.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
                If SingletonHolder574.CompareStrings(SingletonHolder573.GetLanguage(SingletonHolder455.GetInstance()), StringTable.GetString(68671), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then ConsoleOutput.WriteLine(StringTable.GetString(68429))
                If SingletonHolder45.IsDebugMode(SingletonHolder455.GetInstance()) Then
                    SingletonHolder50.BuildSide(play, doc, insertOption)
                Else
                    Try
                        SingletonHolder50.BuildSide(play, doc, insertOption)
                    Catch ex As Exception
                        Return DataTables.GetInt(0) <> 0
                    End Try
                End If
            End If
        End If

        ' Bottom validation runs only with updateBottom and a pending bottom check. Its pending
        ' flag is cleared only after a successful validation.
        If updateBottom Then
            If SingletonHolder51.NeedsCheck(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())) Then
                If SingletonHolder574.CompareStrings(SingletonHolder573.GetLanguage(SingletonHolder455.GetInstance()), StringTable.GetString(68671), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then ConsoleOutput.WriteLine(StringTable.GetString(68265))
                If If(SingletonHolder52.Validate(Unterboden, doc), 1, 0) = DataTables.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(68283), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                    Return DataTables.GetInt(0) <> 0
                End If
                SingletonHolder53.SetNeedsCheck(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
            End If
        End If

        ' A bottom rebuild needs both the caller's rebuildBottom and the derived updateBottom.
        ' Neither flag alone is enough.
        If rebuildBottom Then
            If updateBottom Then
                If SingletonHolder574.CompareStrings(SingletonHolder573.GetLanguage(SingletonHolder455.GetInstance()), StringTable.GetString(68671), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then ConsoleOutput.WriteLine(StringTable.GetString(68329))
                If SingletonHolder45.IsDebugMode(SingletonHolder455.GetInstance()) Then
                    SingletonHolder54.RebuildBottom(Unterboden2, doc)
                Else
                    Try
                        SingletonHolder54.RebuildBottom(Unterboden2, doc)
                    Catch ex As Exception
                        Return DataTables.GetInt(0) <> 0
                    End Try
                End If
            End If
        End If

        If rebuildBottomEdge Then
            If updateBottom Then
                If SingletonHolder574.CompareStrings(SingletonHolder573.GetLanguage(SingletonHolder455.GetInstance()), StringTable.GetString(68671), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then ConsoleOutput.WriteLine(StringTable.GetString(67920))
                ' The edge rebuild also needs the condition that ConditionBuilder builds from the
                ' reuse test and the stored-state comparison, plus the bottom's own flag. The
                ' console message is written before that condition is checked.
                If DocumentStateChecker.ToBoolean(ConditionBuilder.Build(If(reuseSettings, 1, 0) = DataTables.GetInt(0), ValueAdapter.Compare(BrepSelector.GetStoredState(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0))) Then
                    If BottomFlagReader.IsSet(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())) Then
                        If SingletonHolder45.IsDebugMode(SingletonHolder455.GetInstance()) Then
                            SingletonHolder55.RebuildEdge(Unterboden2, doc)
                        Else
                            Try
                                SingletonHolder55.RebuildEdge(Unterboden2, doc)
                            Catch ex As Exception
                                Return DataTables.GetInt(0) <> 0
                            End Try
                        End If
                    End If
                End If
            End If
        End If

        ' showBase is reset before each finisher: table entry 2 by default, entry 0 under
        ' reuseSettings. The last's finisher runs only with updateLast.
        Dim showBase As Boolean = DataTables.GetInt(2) <> 0
        If reuseSettings Then showBase = DataTables.GetInt(0) <> 0
        If updateLast Then
            If If(LastFinisher.Finish(passend, doc, showBase), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(67747), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                Return DataTables.GetInt(0) <> 0
            End If
        End If

        If updateInsert Or updateInsertManual Then
            showBase = DataTables.GetInt(2) <> 0
            If reuseSettings Then showBase = DataTables.GetInt(0) <> 0
            ' The insert finisher runs only for updateInsert. A manual-only insert update skips
            ' finishing but is still committed or saved below.
            If updateInsert Then
                If If(InsertFinisher.Finish(play, doc, showBase), 1, 0) = DataTables.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(67717), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                    Return DataTables.GetInt(0) <> 0
                End If
            End If
        End If

        If updateBottom Then
            showBase = DataTables.GetInt(2) <> 0
            If reuseSettings Then showBase = DataTables.GetInt(0) <> 0
            If updateBottom Then
                If If(BottomFinisher.Finish(Unterboden, doc, showBase), 1, 0) = DataTables.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(67837), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                    Return DataTables.GetInt(0) <> 0
                End If
            End If
        End If

        ' Final validation of the last always runs. The insert and bottom are re-validated only
        ' when they were updated, and all three share message 67799.
        If If(SingletonHolder43.Validate(passend, doc), 1, 0) = DataTables.GetInt(0) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(67799), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
            Return DataTables.GetInt(0) <> 0
        Else
            If updateInsert Then
                If If(ConflictChecker.Validate(play, doc), 1, 0) = DataTables.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(67799), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                    Return DataTables.GetInt(0) <> 0
                End If
            End If
            If updateBottom Then
                If If(SingletonHolder52.Validate(Unterboden, doc), 1, 0) = DataTables.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(67799), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                    Return DataTables.GetInt(0) <> 0
                End If
            End If

            ' Foot building needs the foot flag active and the IsEmpty test equal to entry 0. The
            ' mirrored argument is entry 2 for shoe type 68663 and entry 0 for type 68656. Other
            ' types build no foot, and material is applied only for type 67617.
            If FlagCheck.IsActive(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
                If If(FootStateChecker.IsEmpty(passend), 1, 0) = DataTables.GetInt(0) Then
                    If SingletonHolder574.CompareStrings(DocumentSettingsReader.GetShoeType(Schichtinfo), StringTable.GetString(68656), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.CompareStrings(DocumentSettingsReader.GetShoeType(Schichtinfo), StringTable.GetString(68663), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                        If SingletonHolder574.CompareStrings(DocumentSettingsReader.GetShoeType(Schichtinfo), StringTable.GetString(68663), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                            Dim mirrored As Boolean = DataTables.GetInt(2) <> 0
                            FootBuilder.Build(articel, mirrored, doc)
                        Else
                            Dim notMirrored As Boolean = DataTables.GetInt(0) <> 0
                            FootBuilder.Build(articel, notMirrored, doc)
                        End If
                    End If
                    If SingletonHolder574.CompareStrings(DocumentSettingsReader.GetShoeType(Schichtinfo), StringTable.GetString(67617), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then FootMaterialWriter.Apply(articel, ShapeLookup.GetLeatherName(SingletonHolder455.GetInstance()))
                End If
            End If

            ' Each measurement is rounded with table entry 2 as its argument before formatting.
            ' The last's labels are always filled. The shaft labels are cleared only when the
            ' last's flag is disabled; nothing here writes them otherwise.
            Dim panel As BrariRexPanel = SingletonHolder455.GetInstance().m_UserControl
            ChartBinder.SetText(RealBodyLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(LastBodyReader.GetRealBody(passend), DataTables.GetInt(2))))
            ChartBinder.SetText(BodyLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder486.GetBody(passend), DataTables.GetInt(2))))
            ChartBinder.SetText(BodyYLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder518.GetBodyY(passend), DataTables.GetInt(2))))
            ChartBinder.SetText(AngleLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(AngleCalculator.GetAngle(passend), DataTables.GetInt(2))))
            ChartBinder.SetText(HeightLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(LastHeightReader.GetHeight(passend), DataTables.GetInt(2))))
            ChartBinder.SetText(WidthLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(LastWidthReader.GetWidth(passend), DataTables.GetInt(2))))
            ChartBinder.SetText(BodyXLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder502.GetBodyX(passend), DataTables.GetInt(2))))
            ChartBinder.SetText(RatioLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(RatioCalculator.GetRatio(passend), DataTables.GetInt(2))))
            ChartBinder.SetText(ScaleLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder500.GetScale(passend), DataTables.GetInt(2))))
            ChartBinder.SetText(CurveLengthLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(CurveLengthCalculator.GetLength(LastCurveReader.GetCurve(passend)), DataTables.GetInt(2))))
            ChartBinder.SetText(GirthLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(LastGirthReader.GetGirth(passend), DataTables.GetInt(2))))
            ChartBinder.SetText(HeelHeightLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(LastHeelReader.GetHeelHeight(passend), DataTables.GetInt(2))))
            If Not FlagSettingsReader.IsEnabled(passend) Then
                ChartBinder.SetText(ShaftHeightLabel.GetControl(panel), "")
                ChartBinder.SetText(ShaftWidthLabel.GetControl(panel), "")
            End If
            ' Foot labels are refreshed only while the foot flag is active, so with the flag off
            ' they keep their previous text.
            If FlagCheck.IsActive(Schichtinfo) Then
                ChartBinder.SetText(FootLengthLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(ScaleCalculator.GetLength(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(FootWidthLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(FootWidthReader.GetWidth(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(BallGirthLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(BallGirthReader.GetGirth(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(ToleranceLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(TolerancePolicy.GetTolerance(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(InstepLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(InstepReader.GetInstep(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(HeelWidthLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(HeelWidthReader.GetWidth(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(ArchLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(ArchReader.GetArch(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(ToeLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(ToeReader.GetToe(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(AnkleLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(AnkleReader.GetAnkle(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(CalfLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(CalfReader.GetCalf(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(SingletonHolder56.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(KneeReader.GetKnee(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(FootHeightLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(FootHeightReader.GetHeight(articel), DataTables.GetInt(2))))
                ChartBinder.SetText(FootDepthLabel.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(FootDepthReader.GetDepth(articel), DataTables.GetInt(2))))
            End If

            ' When the reuse test passes, updated parts are committed and the whole document is
            ' verified. Otherwise they are saved with no document check. The insert is handled for
            ' either insert update flag, and each failure returns early with its own message.
            If If(reuseSettings, 1, 0) = DataTables.GetInt(0) Then
                If updateLast Then
                    If If(LastCommitter.Commit(passend, doc, DataTables.GetInt(0) <> 0), 1, 0) = DataTables.GetInt(0) Then
                        SingletonHolder478.ShowMessage(StringTable.GetString(67620), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                        Return DataTables.GetInt(0) <> 0
                    End If
                End If
                If updateInsert Or updateInsertManual Then
                    If If(InsertCommitter.Commit(play, doc, DataTables.GetInt(0) <> 0), 1, 0) = DataTables.GetInt(0) Then
                        SingletonHolder478.ShowMessage(StringTable.GetString(67597), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                        Return DataTables.GetInt(0) <> 0
                    End If
                End If
                If updateBottom Then
                    If If(BottomCommitter.Commit(Unterboden, doc, DataTables.GetInt(0) <> 0), 1, 0) = DataTables.GetInt(0) Then
                        SingletonHolder478.ShowMessage(StringTable.GetString(67688), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                        Return DataTables.GetInt(0) <> 0
                    End If
                End If
                If If(DocumentCheck.Verify(doc), 1, 0) = DataTables.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(67697), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                    Return DataTables.GetInt(0) <> 0
                End If
            Else
                If updateLast Then
                    If If(LastSaver.Save(passend, doc), 1, 0) = DataTables.GetInt(0) Then
                        SingletonHolder478.ShowMessage(StringTable.GetString(67673), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                        Return DataTables.GetInt(0) <> 0
                    End If
                End If
                If updateInsert Or updateInsertManual Then
                    If If(InsertSaver.Save(play, doc), 1, 0) = DataTables.GetInt(0) Then
                        SingletonHolder478.ShowMessage(StringTable.GetString(67517), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                        Return DataTables.GetInt(0) <> 0
                    End If
                End If
                If updateBottom Then
                    If If(BottomSaver.Save(Unterboden, doc), 1, 0) = DataTables.GetInt(0) Then
                        SingletonHolder478.ShowMessage(StringTable.GetString(67478), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(68725))
                        Return DataTables.GetInt(0) <> 0
                    End If
                End If
            End If
            ' This completion return is reached only through the Else of the final last
            ' validation, after all commits or saves have succeeded.
            Return DataTables.GetInt(2) <> 0
        End If
    End Function

End Class
