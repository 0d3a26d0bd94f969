' Registers the PM_RefreshLast Rhino command, whose RunCommand brings the plugin's main window and
' the Rhino document back into step after checks on preselection, the layer name and the chosen
' display category. The window is fetched again through SingletonHolder455 at each use. The last,
' insert, bottom and foot parts and the DocumentSettings are read from it near the start and
' passed through the later steps. Once validation passes, it builds curves, applies foot and lock
' settings, refreshes the parts, writes rounded values into the panel's text boxes, and re-applies
' flags on the selector object sets. Display refresh and the progress message are switched by
' paired calls that every later exit restores.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry

Imports Rhino.DocObjects
Imports Rhino.Input


#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths

#Disable Warning BC42105 ' Function doesn't return a value on all code paths


Namespace BrariRex
    ''' <summary>
    ''' The fixed Guid gives the command a stable identity across loads, and the ScriptRunner style
    ''' is the RhinoCommon command style declared for it.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("cce34d95-2b0a-4809-a4be-e23505f71096")>
    <CommandStyle(Style.ScriptRunner)>
    Public Class UpdateLast
        Inherits Command
        ''' <summary>
        ''' Each construction overwrites the shared field, so Instance returns the most recently
        ''' built command and is Nothing until one has been built.
        ''' </summary>
        Public Sub New()
            m_Instance = Me
        End Sub
        Private Shared m_Instance As UpdateLast
        Public Shared ReadOnly Property Instance As UpdateLast
            Get
                Return m_Instance
            End Get
        End Property
        ''' <summary>
        ''' Users type this name at the command line; it differs from the class name, so scripts
        ''' must use PM_RefreshLast.
        ''' </summary>
        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return "PM_RefreshLast"
            End Get
        End Property
        ''' <summary>
        ''' Early exits return table entry 1 cast to Result, while the normal end returns entry 0,
        ''' so callers can tell the two apart only if those entries differ.
        ''' </summary>
        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
            ' The boolean is mapped to 1 or 0 and compared with table entry 0, a pattern repeated
            ' throughout. When it matches, Preselected runs and the command exits before any
            ' refresh or message state is changed, so nothing needs restoring.
            If If(SingletonHolder471.IsPreselected(SingletonHolder455.GetMainWindow()), 1, 0) = IntTable.GetInt(0) Then
                SingletonHolder472.Preselected(SingletonHolder455.GetMainWindow())
                Return CType(IntTable.GetInt(1), Result)
            End If
            ' Pie-cut setup runs only when the mode check matches entry 0; the three flags come
            ' from table entries 2, 2 and 0 in that order.
            If If(PluginCheckAlt.IsModePieCut(SingletonHolder455.GetMainWindow()), 1, 0) = IntTable.GetInt(0) Then
                StateApplier.SetupPieCut(SingletonHolder455.GetMainWindow(), doc, IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0)
            End If
            ' Window setup and the utility panel style are applied before any part is read, so the
            ' reads below see the prepared window.
            SingletonHolder473.SetUp(SingletonHolder455.GetMainWindow(), IntTable.GetInt(0) <> 0)
            SingletonHolder475.SetStyle(SingletonHolder474.GetUtilPanel(SingletonHolder455.GetMainWindow().m_UserControl), IntTable.GetInt(2) <> 0)
            ' These parts are read once here. The three category branches below reload lastPart,
            ' ins and bot from the window's sources, but fot is never reloaded, and the lock and
            ' refresh steps further down read the last part from the window again instead of using
            ' lastPart.
            Dim lastPart As Last = SingletonHolder456.LastPart(SingletonHolder455.GetMainWindow())
            Dim ins As Insert = SingletonHolder457.InsertPart(SingletonHolder455.GetMainWindow())
            Dim bot As Bottom = SingletonHolder535.BottomPart(SingletonHolder455.GetMainWindow())
            Dim fot As Foot = SingletonHolder479.FootPart(SingletonHolder455.GetMainWindow())
            ' dset is the condition object used by most checks; the extended-flag tests further
            ' down fetch the condition from the window again rather than reusing dset.
            Dim dset As DocumentSettings = SingletonHolder476.GetCondition(SingletonHolder455.GetMainWindow())
            Dim CheckProcessing As Boolean = ProcessingBasic.IsProcessingDocument(LayerNameMapperD.GetLayer(dset))
            ' Layer D's flag is set to entry 2 here and is not touched again by this method, not
            ' even on the early exits.
            FlagSetter.SetFlag(LayerNameMapperD.GetLayer(dset), IntTable.GetInt(2) <> 0)
            DisplayRefresher.Refresh(SingletonHolder531.GetMainDocument(doc), IntTable.GetInt(0) <> 0)
            ' Returning here asks for a layer name. The SetFlag on layer D at 54 stays in
            ' effect; the refresh switched off at 55 is switched back on.
            If If(SingletonHolder477.GoToLayerStart(dset), 1, 0) = IntTable.GetInt(0) Then
                ' The message asks the user to enter a layer name; the caption comes from string
                ' table entry 11546, as it does for every message in this method.
                SingletonHolder478.ShowMessage("エラー: レイヤー名を入力してください", CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(11546))
                ' Only the display refresh is restored here, because the progress message has not
                ' yet been switched.
                DisplayRefresher.Refresh(SingletonHolder531.GetMainDocument(doc), IntTable.GetInt(2) <> 0)
                Return CType(IntTable.GetInt(1), Result)

            End If
            ' Every exit after this point calls SetMessage with IntTable.GetInt(2), paired with a
            ' DisplayRefresher.Refresh using the same value. The exit at 41 comes before this
            ' line and makes neither call; the exit at 58 only makes the refresh call. Keep that
            ' pairing on any new return.
            ProgressMessage.SetMessage(IntTable.GetInt(0) <> 0)
            ' The M2D creation, single-board removal and text-edit panel close run before Updates,
            ' so the panel is closed before its text boxes are rewritten near the end.
            SingletonHolder529.CreateM2D(SingletonHolder455.GetMainWindow(), doc)
            SingletonHolder530.RemoveSingleBoard(SingletonHolder455.GetMainWindow())
            SingletonHolder533.CloseTextEditPanel(SingletonHolder531.GetMainDocument(doc), SingletonHolder532.GetMainPanel(SingletonHolder455.GetMainWindow()))
            SingletonHolder534.Updates(SingletonHolder455.GetMainWindow(), IntTable.GetInt(0) <> 0)

            ' Layer A gets a written flag and a set flag, then Apply. Entry 2 is used only when
            ' the key matches string 11320, the count equals entry 2 and the foot Guid is not
            ' Guid.Empty. A key or count mismatch, or an empty foot Guid, falls back to entry 0.
            ' VB's And evaluates both sides, so GetCount runs even when the key does not match.
            If FlagEvaluator.IsEqual(ExtendedFlagReader.ReadFlag(dset), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0) Then
                If KeyMatcher.Matches(ObjectKindResolver.Resolve(dset), StringTable.GetString(11320)) And CountReader.GetCount(ObjectKindResolver.Resolve(dset)) = IntTable.GetInt(2) Then
                    ' Guid.Empty here means the foot carries no object id, and that case shares
                    ' the entry-0 outcome with the outer Else branch.
                    If GuidComparer.AreEqual(FootGuidReader.GetGuid(fot), Guid.Empty) Then
                        ObjectFlagWriter.WriteFlag(LayerNameMapperA.GetLayer(dset), IntTable.GetInt(0) <> 0)
                        FlagSetter.SetFlag(LayerNameMapperA.GetLayer(dset), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(LayerNameMapperA.GetLayer(dset))
                    Else
                        ObjectFlagWriter.WriteFlag(LayerNameMapperA.GetLayer(dset), IntTable.GetInt(2) <> 0)
                        FlagSetter.SetFlag(LayerNameMapperA.GetLayer(dset), IntTable.GetInt(2) <> 0)
                        ObjectSetter.Apply(LayerNameMapperA.GetLayer(dset))
                    End If
                Else
                    ObjectFlagWriter.WriteFlag(LayerNameMapperA.GetLayer(dset), IntTable.GetInt(0) <> 0)
                    FlagSetter.SetFlag(LayerNameMapperA.GetLayer(dset), IntTable.GetInt(0) <> 0)
                    ObjectSetter.Apply(LayerNameMapperA.GetLayer(dset))
                End If
            End If
            ' The redraw and the refresh call with entry 0 come after the layer A updates, so
            ' those changes are redrawn before the category checks start.
            SingletonHolder572.Redraw(SingletonHolder531.GetMainDocument(doc))
            DisplayRefresher.Refresh(SingletonHolder531.GetMainDocument(doc), IntTable.GetInt(0) <> 0)

            ' Set1 to Set3 start at entry 0. Because the category tests below form one ElseIf
            ' chain, at most one of them is raised to entry 2, and it is the one that matches the
            ' category.
            Dim Set1 As Boolean = IntTable.GetInt(0) <> 0
            Dim Set2 As Boolean = IntTable.GetInt(0) <> 0
            Dim Set3 As Boolean = IntTable.GetInt(0) <> 0

            If SingletonHolder574.CompareText(VisuCategoryReader.GetCategory(dset), StringTable.GetString(11271), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                ' Set1 is raised before the visibility check, so it holds entry 2 only if this
                ' branch does not return early.
                Set1 = IntTable.GetInt(2) <> 0

                ' When the chosen category has no display object, the warning says its display
                ' cannot be turned on. The last, insert and bottom parts are reloaded from the
                ' window's sources and cleared, the display object for this category is removed,
                ' and the command ends early. Like the other two branches, this one reloads
                ' first and clears after.
                If FlagEvaluator.IsEqual(LastVisuReader.GetVisu(lastPart, doc), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0) Then

                    SingletonHolder478.ShowMessage("エラー: 選択された挿入要素カテゴリに挿入要素が存在しない場合、挿入要素表示設定をONにすることができません。", CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(11546))
                    lastPart = LastLoader.Load(LastSource.GetSource(SingletonHolder455.GetMainWindow()))
                    LastCleaner.Clear(lastPart, doc)
                    ins = InsertLoader.Load(InsertSource.GetSource(SingletonHolder455.GetMainWindow()))
                    InsertCleaner.Clear(ins, doc)
                    bot = BottomLoader.Load(BottomSource.GetSource(SingletonHolder455.GetMainWindow()))
                    BottomCleaner.Clear(bot, doc)
                    ' Each branch removes the display object with its own remover (Last, Insert or
                    ' Bottom), always after all three parts have been reloaded and cleared.
                    LastVisuRemover.DeleteInsertVisu(lastPart, doc)
                    DisplayRefresher.Refresh(SingletonHolder531.GetMainDocument(doc), IntTable.GetInt(2) <> 0)
                    ProgressMessage.SetMessage(IntTable.GetInt(2) <> 0)
                    Return CType(IntTable.GetInt(1), Result)

                End If
            ElseIf SingletonHolder574.CompareText(VisuCategoryReader.GetCategory(dset), StringTable.GetString(11186), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                ' Same steps as the first branch, driven by string 11186, with the insert part's
                ' display reader and remover.
                Set2 = IntTable.GetInt(2) <> 0

                If FlagEvaluator.IsEqual(InsertVisuReader.GetVisu(ins, doc), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0) Then

                    SingletonHolder478.ShowMessage("エラー: 選択された別体要素カテゴリに別体要素が存在しない場合、別体要素表示設定をONにすることができません。", CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(11546))
                    lastPart = LastLoader.Load(LastSource.GetSource(SingletonHolder455.GetMainWindow()))
                    LastCleaner.Clear(lastPart, doc)
                    ins = InsertLoader.Load(InsertSource.GetSource(SingletonHolder455.GetMainWindow()))
                    InsertCleaner.Clear(ins, doc)
                    bot = BottomLoader.Load(BottomSource.GetSource(SingletonHolder455.GetMainWindow()))
                    BottomCleaner.Clear(bot, doc)
                    InsertVisuRemover.DeleteInsertVisu(ins, doc)
                    DisplayRefresher.Refresh(SingletonHolder531.GetMainDocument(doc), IntTable.GetInt(2) <> 0)
                    ProgressMessage.SetMessage(IntTable.GetInt(2) <> 0)
                    Return CType(IntTable.GetInt(1), Result)


                End If
            ElseIf SingletonHolder574.CompareText(VisuCategoryReader.GetCategory(dset), StringTable.GetString(15403), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                ' Same steps again, driven by string 15403, with the bottom part's display reader
                ' and remover.
                Set3 = IntTable.GetInt(2) <> 0

                If FlagEvaluator.IsEqual(BottomVisuReader.GetVisu(bot, doc), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0) Then

                    SingletonHolder478.ShowMessage("エラー: 選択された足要素カテゴリに足要素が存在しない場合、足要素表示設定をONにすることができません。", CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(11546))
                    lastPart = LastLoader.Load(LastSource.GetSource(SingletonHolder455.GetMainWindow()))
                    LastCleaner.Clear(lastPart, doc)
                    ins = InsertLoader.Load(InsertSource.GetSource(SingletonHolder455.GetMainWindow()))
                    InsertCleaner.Clear(ins, doc)
                    bot = BottomLoader.Load(BottomSource.GetSource(SingletonHolder455.GetMainWindow()))
                    BottomCleaner.Clear(bot, doc)
                    BottomVisuRemover.DeleteInsertVisu(bot, doc)
                    DisplayRefresher.Refresh(SingletonHolder531.GetMainDocument(doc), IntTable.GetInt(2) <> 0)
                    ProgressMessage.SetMessage(IntTable.GetInt(2) <> 0)
                    Return CType(IntTable.GetInt(1), Result)


                End If
            End If


            ' Set4 to Set6 always move together. BrepSelector decides entry 2 or entry 0, and the
            ' extended-flag test below can only raise all three to entry 2, never lower them. For
            ' example, a BrepSelector mismatch gives entry 0, but a match on the fresh condition's
            ' extended flag still gives entry 2.
            Dim Set4, Set5, Set6 As Boolean
            If FlagEvaluator.IsEqual(BrepSelector.Select(dset), IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0) Then
                Set4 = IntTable.GetInt(2) <> 0
                Set5 = IntTable.GetInt(2) <> 0
                Set6 = IntTable.GetInt(2) <> 0
            Else
                Set4 = IntTable.GetInt(0) <> 0
                Set5 = IntTable.GetInt(0) <> 0
                Set6 = IntTable.GetInt(0) <> 0
            End If
            If FlagEvaluator.IsEqual(ExtendedFlagReader.ReadFlag(SingletonHolder476.GetCondition(SingletonHolder455.GetMainWindow())), IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0) Then
                Set4 = IntTable.GetInt(2) <> 0
                Set5 = IntTable.GetInt(2) <> 0
                Set6 = IntTable.GetInt(2) <> 0

            End If

            ' Build receives the flags as category pairs: Set1 with Set4, Set2 with Set5, then
            ' Set3 with Set6. When its result maps to entry 0, the display object of the matching
            ' category is removed and the command exits. Unlike the earlier branches, no parts are
            ' reloaded or cleared here, and a category matching none of the three strings only
            ' restores refresh and message.
            If If(CurveBuilder.Build(doc, IntTable.GetInt(2) <> 0, Set1, Set4, Set2, Set5, Set3, Set6, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0), 1, 0) = IntTable.GetInt(0) Then

                If SingletonHolder574.CompareText(VisuCategoryReader.GetCategory(dset), StringTable.GetString(11271), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                    ' The message says the selected category is released because its elements were
                    ' deleted.
                    SingletonHolder478.ShowMessage("エラー: 挿入要素が削除されたため、選択された挿入要素カテゴリは解除されます。", CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(11546))
                    LastVisuRemover.DeleteInsertVisu(lastPart, doc)

                ElseIf SingletonHolder574.CompareText(VisuCategoryReader.GetCategory(dset), StringTable.GetString(11186), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                    SingletonHolder478.ShowMessage("エラー: 別体要素が削除されたため、選択された別体要素カテゴリは解除されます。", CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(11546))
                    InsertVisuRemover.DeleteInsertVisu(ins, doc)

                ElseIf SingletonHolder574.CompareText(VisuCategoryReader.GetCategory(dset), StringTable.GetString(15403), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                    SingletonHolder478.ShowMessage("エラー: 足要素が削除されたため、選択された足要素カテゴリは解除されます。", CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(11546))
                    BottomVisuRemover.DeleteInsertVisu(bot, doc)


                End If

                ' This exit restores both the refresh and the message, and it does so whichever
                ' category branch ran.
                DisplayRefresher.Refresh(SingletonHolder531.GetMainDocument(doc), IntTable.GetInt(2) <> 0)
                ProgressMessage.SetMessage(IntTable.GetInt(2) <> 0)
                Return CType(IntTable.GetInt(1), Result)

            End If

            Dim EditC As BrariRexPanel
            ' Foot handling needs FlagCheck and a last-part default state matching entry 0, and
            ' And evaluates IsDefault even when the check fails. The foot mode picks the action:
            ' string 14768 applies with entry 0, 14734 applies with entry 2, 14747 resets, and any
            ' other mode leaves the foot alone.
            If FlagCheck.IsChecked(dset) And If(LastStateReader.IsDefault(lastPart), 1, 0) = IntTable.GetInt(0) Then
                If SingletonHolder574.CompareText(DocumentSettingsReader.GetFootMode(dset), StringTable.GetString(14768), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                    FootRotationApplier.Apply(fot, IntTable.GetInt(0) <> 0, doc)
                ElseIf SingletonHolder574.CompareText(DocumentSettingsReader.GetFootMode(dset), StringTable.GetString(14734), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                    FootRotationApplier.Apply(fot, IntTable.GetInt(2) <> 0, doc)
                ElseIf SingletonHolder574.CompareText(DocumentSettingsReader.GetFootMode(dset), StringTable.GetString(14747), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                    FootResetter.Reset(fot, doc)
                End If
            End If
            ' Locking depends on the condition's lock state, not on the parts, and it locks the
            ' freshly read last part and the insert part's position and shape with entry 0.
            If FlagCheck.IsChecked(dset) And If(InsertStateReader.IsLocked(dset), 1, 0) = IntTable.GetInt(0) Then
                LastLocker.Apply(SingletonHolder456.LastPart(SingletonHolder455.GetMainWindow()), doc, IntTable.GetInt(0) <> 0)
                InsertLocker.Apply(ins, doc, IntTable.GetInt(0) <> 0)
                InsertShapeLocker.Apply(ins, doc, IntTable.GetInt(0) <> 0)
            End If
            ' The last, insert and bottom parts are refreshed before their values are read into
            ' the panel; the foot is not refreshed here.
            LastRefresher.Refresh(SingletonHolder456.LastPart(SingletonHolder455.GetMainWindow()), doc, IntTable.GetInt(0) <> 0)
            InsertRefresher.Refresh(ins, doc, IntTable.GetInt(0) <> 0)
            BottomRefresher.Refresh(bot, doc, IntTable.GetInt(0) <> 0)
            ' EditC is taken from the window only here, so the text boxes written below belong to
            ' that user control.
            EditC = SingletonHolder455.GetMainWindow().m_UserControl
            ' Each box gets a value rounded to entry 2 digits and then formatted. ConnectTextEdit
            ' gets the length of the last part's curve, AnchorTextEdit a computed ratio and
            ' YZTextEdit a computed angle; the rest read stored values.
            ChartBinder.SetPartData(FieldTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(FieldValueReader.GetValue(lastPart), IntTable.GetInt(2))))
            ChartBinder.SetPartData(CoorTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder486.GetValue(lastPart), IntTable.GetInt(2))))
            ChartBinder.SetPartData(YXZTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder518.GetValue(lastPart), IntTable.GetInt(2))))
            ChartBinder.SetPartData(YZTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(AngleCalculator.Calculate(lastPart), IntTable.GetInt(2))))
            ChartBinder.SetPartData(SideTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(SideValueReader.GetValue(lastPart), IntTable.GetInt(2))))
            ChartBinder.SetPartData(HoleTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(HoleValueReader.GetValue(lastPart), IntTable.GetInt(2))))
            ChartBinder.SetPartData(ThirtyDTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder502.GetValue(lastPart), IntTable.GetInt(2))))
            ChartBinder.SetPartData(ElseTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder500.GetValue(lastPart), IntTable.GetInt(2))))
            ChartBinder.SetPartData(ConnectTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(CurveLengthCalculator.Calculate(LastCurveReader.GetCurve(lastPart)), IntTable.GetInt(2))))
            ChartBinder.SetPartData(AnchorTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(RatioCalculator.Calculate(lastPart), IntTable.GetInt(2))))
            ChartBinder.SetPartData(PatternTextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(PatternValueReader.GetValue(lastPart), IntTable.GetInt(2))))
            ' The True branch is empty. The two foot boxes are cleared when IsSet is false, and
            ' they are cleared again by the Else branch below, so this method never fills them
            ' with a value.
            If FlagSettingsReader.IsSet(lastPart) Then
            Else
                ChartBinder.SetPartData(InsertFootTextEdit.FromPanel(EditC), "")
                ChartBinder.SetPartData(ElseRotationFootTextEdit.FromPanel(EditC), "")
            End If

            ' This repeats the extended-flag test used for Set4 to Set6 on a freshly fetched
            ' condition, so the spare boxes get values only when those flags were raised by that
            ' test.
            If FlagEvaluator.IsEqual(ExtendedFlagReader.ReadFlag(SingletonHolder476.GetCondition(SingletonHolder455.GetMainWindow())), IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0) Then
                ChartBinder.SetPartData(Spare1TextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(Spare1ValueReader.GetValue(lastPart), IntTable.GetInt(2))))
                ChartBinder.SetPartData(Spare2TextEdit.FromPanel(EditC), NumberFormatter.Format(SingletonHolder464.Round(Spare2ValueReader.GetValue(lastPart), IntTable.GetInt(2))))
            Else
                ChartBinder.SetPartData(Spare1TextEdit.FromPanel(EditC), "")
                ChartBinder.SetPartData(Spare2TextEdit.FromPanel(EditC), "")
                ChartBinder.SetPartData(InsertFootTextEdit.FromPanel(EditC), "")
                ChartBinder.SetPartData(ElseRotationFootTextEdit.FromPanel(EditC), "")

            End If

            ' Each selector set gets its flag set to entry 2 and then Apply, with the flag first
            ' in every pair. Layer A is included, so any entry-0 flag it received earlier is
            ' overwritten here.
            FlagSetter.SetFlag(SolidSelector.GetObjects(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(SolidSelector.GetObjects(dset))
            FlagSetter.SetFlag(ViewSelector.GetObjects(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(ViewSelector.GetObjects(dset))
            FlagSetter.SetFlag(SurfaceSelector2.GetObjects(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(SurfaceSelector2.GetObjects(dset))
            FlagSetter.SetFlag(PointSelector.GetObjects(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(PointSelector.GetObjects(dset))
            FlagSetter.SetFlag(TextStyleSelector.GetObjects(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(TextStyleSelector.GetObjects(dset))
            FlagSetter.SetFlag(TextSelector.GetObjects(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(TextSelector.GetObjects(dset))
            FlagSetter.SetFlag(MeshSelector.GetObjects(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(MeshSelector.GetObjects(dset))
            FlagSetter.SetFlag(AnnotationSelector.GetObjects(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(AnnotationSelector.GetObjects(dset))
            FlagSetter.SetFlag(GroupSelector.GetObjects(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(GroupSelector.GetObjects(dset))
            FlagSetter.SetFlag(LayerNameMapperC.GetLayer(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(LayerNameMapperC.GetLayer(dset))
            FlagSetter.SetFlag(LayerNameMapperA.GetLayer(dset), IntTable.GetInt(2) <> 0)
            ObjectSetter.Apply(LayerNameMapperA.GetLayer(dset))
            ' The prompt text is string table entry 14749.
            CommandPrompt2.SetPrompt(StringTable.GetString(14749), IntTable.GetInt(0) <> 0)
            ' The refresh is restored before the redraw, so the redraw shows all the flag changes
            ' made above.
            DisplayRefresher.Refresh(SingletonHolder531.GetMainDocument(doc), IntTable.GetInt(2) <> 0)
            SingletonHolder572.Redraw(SingletonHolder531.GetMainDocument(doc))
            ProgressMessage.SetMessage(IntTable.GetInt(2) <> 0)


            ' The normal end returns entry 0, unlike the entry 1 used by every early exit.
            Return CType(IntTable.GetInt(0), Result)
        End Function

    End Class

End Namespace

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
