' Runs one document command from start to finish. It first checks the state of the object returned
' by SingletonHolder455.GetInstance, then a required value and the document's units and tolerance.
' It then loads the Last, Insert and Bottom objects from the Rhino document and stores cloned
' backups of them. When no_plug is set, it collects numbers, toggles and text through a
' RhinoCommon GetOption loop. Later branches, keyed on no_plug's 0/1 form matching DataTables
' entry 0, either fill and show a new MainForm from values computed into Last or write a report.
' Most decisions compare against DataTables and StringTable entries rather than literals, and
' after redraw is switched through RedrawToggle every exit path calls it again before leaving.
Imports Rhino.Input
Imports Rhino.Input.Custom

Partial Friend NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' rhdoc is the document read and written throughout. no_plug chooses the command-line option
    ''' prompt directly. Its 0/1 form, compared with DataTables entry 0, chooses the form-building
    ''' and report branches further down.
    ''' </summary>
    Public Shared Sub RunDocumentCommand(rhdoc As Rhino.RhinoDoc, no_plug As Boolean)
        Dim checkText As String
        Dim currentLast As Global.BrariRex.Last
        Dim currentBottom As Global.BrariRex.Bottom
        Dim currentInsert As Global.BrariRex.Insert
        Dim currentFoot As Global.BrariRex.Foot
        Dim settings As Global.BrariRex.DocumentSettings
        Dim panelForm As MainForm
        ' factorA to factorE are filled by one of the two branches on the FlagCheck/ModeCheck
        ' condition and are later multiplied by the ratios. In the first of those branches factorD
        ' and factorE are never assigned, so they keep the Double default of zero.
        Dim factorA, factorB, factorC, factorD, factorE As Double
        ' ratioA to ratioK are never assigned before their first comparison, so each enters its
        ' check at the Double default of zero. Whether it is then replaced by its DataTables
        ' default depends only on how that zero compares with table double 13.
        Dim ratioA, ratioB, ratioC, ratioD, ratioE, ratioF, ratioG, ratioH, ratioI, ratioJ, ratioK As Double

        ' IsReady's Boolean is turned into 1 or 0 and compared with DataTables entry 0. On a match
        ' only HandleNotReady runs. Every other step sits in the Else, so nothing below executes
        ' without passing this test.
        If If(SingletonHolder471.IsReady(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0) Then
            ' HandleNotReady receives the same shared instance, and the method ends as soon as it
            ' returns.
            SingletonHolder472.HandleNotReady(SingletonHolder455.GetInstance())
        Else
            ' Reset runs here, before any check, and a second time after the unit and tolerance
            ' checks, just before the document is attached with SetDocument.
            PlugInReset.Reset(SingletonHolder455.GetInstance())
            ' StateApplier.Apply receives rhdoc, two flags derived from table entries 2 and 0, and
            ' no_plug. It runs only when PluginCheckAlt's result, encoded as 1 or 0, equals entry
            ' 0.
            If If(PluginCheckAlt.Check(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0) Then
                StateApplier.Apply(SingletonHolder455.GetInstance(), rhdoc, DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0, no_plug)
            End If
            SingletonHolder473.SetValue(SingletonHolder455.GetInstance(), DataTables.GetInt(0) <> 0)
            ' The panel comes from m_UserControl on the shared instance. The same control host is
            ' used again later through PanelReader and SecondPanelReader.
            SingletonHolder475.SetVisible(SingletonHolder474.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
            ' Compare returns an integer. A result equal to table entry 0 shows a message only,
            ' and execution continues either way.
            If SingletonHolder574.Compare(SingletonHolder573.GetText(SingletonHolder455.GetInstance()), StringTable.GetString(90604), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                ' Every message in this method passes string 90410 as its third argument except
                ' the document question, which uses 96887. The MsgBoxStyle is cast from a table
                ' entry each time.
                SingletonHolder478.Show(StringTable.GetString(90593), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(90410))
            End If
            ' The value from ExpectedValueSource must match string 90434 under the
            ' StringComparison cast from table entry 6. Otherwise a message is shown and the
            ' command returns before redraw is touched or anything is loaded, so this exit needs
            ' no cleanup.
            checkText = ExpectedValueSource.GetValue()
            If Not TextMatcher.Matches(checkText, StringTable.GetString(90434), CType(DataTables.GetInt(6), StringComparison)) Then
                SingletonHolder478.Show(StringTable.GetString(90299), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(90410))
                Return
            End If
            ' Or does not short-circuit here, so both UnitReader and UnitSource are read and
            ' converted to text even when the first already differs from string 97955. Either one
            ' differing sets unitsDiffer.
            Dim unitsDiffer As Boolean = SingletonHolder574.Compare(UnitReader.Read(rhdoc).ToString(), StringTable.GetString(97955), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Or SingletonHolder574.Compare(UnitSource.Read(rhdoc).ToString(), StringTable.GetString(97955), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0)
            Dim tolerance As Double = ToleranceProvider2.GetTolerance(rhdoc)
            ' The tolerance is compared as formatted text, not as a number, so it matches only
            ' when TextFormatter produces exactly string 97972. A unit or tolerance mismatch only
            ' warns, and the command continues.
            If unitsDiffer Or SingletonHolder574.Compare(TextFormatter.Format(tolerance), StringTable.GetString(97972), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Then
                SingletonHolder478.Show(StringTable.GetString(98033), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(90410))
            End If
            PlugInReset.Reset(SingletonHolder455.GetInstance())
            ' SetDocument attaches rhdoc to the instance before Prepare and before the instance's
            ' view is paired with the document's views. The same view pairing and binding are
            ' repeated at the end, after the dialog or report.
            SingletonHolder529.SetDocument(SingletonHolder455.GetInstance(), rhdoc)
            SingletonHolder530.Prepare(SingletonHolder455.GetInstance())
            SingletonHolder533.SetView(SingletonHolder531.GetViews(rhdoc), SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
            ViewportBinder.Bind(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(rhdoc)), DataTables.GetInt(2) <> 0)
            ' The current Last object is handed to ClipboardWriter with string 96988 before
            ' anything is loaded into Last from the document.
            ClipboardWriter.Write(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()), StringTable.GetString(96988))
            SingletonHolder534.SetValue(SingletonHolder455.GetInstance(), DataTables.GetInt(2) <> 0)
            ' From here on, each exit calls RedrawToggle.SetEnabled again with table entry 2
            ' before leaving. These exits are the tolerance-message branch, the answered question,
            ' the missing-feature abort, and both the dialog and report endings.
            RedrawToggle.SetEnabled(DataTables.GetInt(0) <> 0)
            ' In VB, = binds tighter than And, so this reads as the tolerance check And
            ' (DocumentCheck encoded equal to entry 0). Because And does not short-circuit,
            ' DocumentCheck.Check runs here in every case and again in the Else. On a match the
            ' method ends without loading, building the form, rebinding the view or calling
            ' PluginFinisher.
            If DocumentTolerancesChecker.Check(rhdoc) And If(DocumentCheck.Check(rhdoc), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder478.Show(StringTable.GetString(96980), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(90410))
                RedrawToggle.SetEnabled(DataTables.GetInt(2) <> 0)
            Else
                If DocumentCheck.Check(rhdoc) Then
                    ' The question uses the MsgBoxStyle cast from entry 5. An answer equal to
                    ' entry 14 restores redraw and stops the command before loading; any other
                    ' answer falls through to the loaders.
                    Dim answer As MsgBoxResult = SingletonHolder478.Show(StringTable.GetString(96795), CType(DataTables.GetInt(5), MsgBoxStyle), StringTable.GetString(96887))
                    If CInt(answer) = DataTables.GetInt(14) Then
                        RedrawToggle.SetEnabled(DataTables.GetInt(2) <> 0)
                        Return
                    End If
                End If
                ' Last, Insert and Bottom are loaded from rhdoc in that order, each through the
                ' object the instance currently returns.
                LastLoader.Load(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()), rhdoc)
                InsertLoader.Load(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()), rhdoc)
                BottomLoader.Load(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), rhdoc)
                ' Each store pair receives a freshly created object and a clone. The clones are
                ' taken after the Load calls above, so they are made from the objects as loaded
                ' from the document.
                LastStore.SetValue(SingletonHolder455.GetInstance(), LastFactory.Create())
                LastBackupStore.SetValue(SingletonHolder455.GetInstance(), LastCloner.Clone(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())))
                InsertStore.SetValue(SingletonHolder455.GetInstance(), InsertFactory.Create())
                InsertBackupStore.SetValue(SingletonHolder455.GetInstance(), InsertCloner.Clone(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())))
                BottomStore.SetValue(SingletonHolder455.GetInstance(), BottomFactory.Create())
                BottomBackupStore.SetValue(SingletonHolder455.GetInstance(), BottomCloner.Clone(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())))
                ' DocumentPreparer runs after the backups are taken and before the panels are
                ' configured.
                DocumentPreparer.Prepare(rhdoc)
                ' When the instance text compares equal to string 96839, the first panel is shown,
                ' flagged and enabled according to entries 2 and 0, and the second panel gets a
                ' numeric caption. Otherwise both panels receive the entry-0 settings for
                ' visibility and flag.
                If SingletonHolder574.Compare(SingletonHolder573.GetText(SingletonHolder455.GetInstance()), StringTable.GetString(96839), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                    SingletonHolder475.SetVisible(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                    ControlFlagSetter.SetFlag(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                    EnabledSetter.SetEnabled(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    SingletonHolder475.SetVisible(SecondPanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    ControlFlagSetter.SetFlag(SecondPanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                    ' String 96860 passes through ValueParser.Parse and then IntFormatter. It must
                    ' therefore be parseable, and the caption shows the formatted number rather
                    ' than the raw string.
                    ChartBinder.SetText(SecondPanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), IntFormatter.Format(ValueParser.Parse(StringTable.GetString(96860))))
                Else
                    SingletonHolder475.SetVisible(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    ControlFlagSetter.SetFlag(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    SingletonHolder475.SetVisible(SecondPanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    ControlFlagSetter.SetFlag(SecondPanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                End If
                ' These locals hold the objects the instance returns at this moment, and most
                ' later writes go through them. A few calls, such as the ObjectMarker calls, the
                ' feature check and the final mode test, fetch from the instance again.
                currentLast = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
                currentBottom = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())
                currentInsert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
                currentFoot = SingletonHolder479.GetFoot(SingletonHolder455.GetInstance())
                settings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
                ' This runs only when the settings flag is set and the document is valid. Any one
                ' of the six Foot readings equal to table double 13 raises the question, because
                ' Or evaluates all six.
                If FlagCheck.IsSet(settings) And DocumentValidator.IsValid(rhdoc) Then
                    If FootReaderA.Read(currentFoot) = DataTables.GetDouble(13) Or FootReaderB.Read(currentFoot) = DataTables.GetDouble(13) Or FootReaderC.Read(currentFoot) = DataTables.GetDouble(13) Or TolerancePolicy.GetValue(currentFoot) = DataTables.GetDouble(13) Or FootReaderD.Read(currentFoot) = DataTables.GetDouble(13) Or FootReaderE.Read(currentFoot) = DataTables.GetDouble(13) Then
                        Dim choice As MsgBoxResult = SingletonHolder478.Show(StringTable.GetString(96692), CType(DataTables.GetInt(5), MsgBoxStyle), StringTable.GetString(90410))
                        ' An answer equal to entry 7 makes ObjectMarker write the entry-2 flag;
                        ' every other answer makes it write the entry-0 flag.
                        If CInt(choice) = DataTables.GetInt(7) Then
                            ObjectMarker.Mark(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                        Else
                            ObjectMarker.Mark(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
                        End If
                    End If
                End If
                ' The command-line path builds one GetOption with six numeric options and eight
                ' toggles, lets the user edit them in a loop, and then asks for four text values.
                If no_plug Then
                    Dim getOpt As New GetOption()
                    ' The prompt text is string 96623. AcceptNothing is set from entry 2, which
                    ' controls whether an empty reply is accepted by the Get calls below.
                    SingletonHolder480.SetCommandPrompt(getOpt, StringTable.GetString(96623))
                    SingletonHolder481.SetAcceptNothing(getOpt, DataTables.GetInt(2) <> 0)
                    ' Before the options are created, five Last values are written from DataTables
                    ' entries 162, 163, 164, 165 and 53, and the Last flag from entry 0. The
                    ' options are then seeded by reading Last through SingletonHolder468, 502,
                    ' 500, 518 and LastReaderP.
                    PointAdder2.SetValue(currentLast, DataTables.GetDouble(162))
                    SingletonHolder503.SetValue(currentLast, DataTables.GetDouble(163))
                    SingletonHolder501.SetValue(currentLast, DataTables.GetDouble(164))
                    SingletonHolder521.SetValue(currentLast, DataTables.GetDouble(165))
                    LengthAdder.SetValue(currentLast, DataTables.GetDouble(53))
                    ' initialCount only seeds optF and is not read afterwards. The number the user
                    ' picks reaches Last through LastValueSetter.
                    Dim initialCount As Integer = DataTables.GetInt(0)
                    LastFlagSetter.SetValue(currentLast, DataTables.GetInt(0) <> 0)
                    Dim optA As New OptionDouble(SingletonHolder468.GetValue(currentLast))
                    SingletonHolder482.AddOptionDouble(getOpt, StringTable.GetString(96595), optA)
                    Dim optB As New OptionDouble(SingletonHolder502.GetValue(currentLast))
                    SingletonHolder482.AddOptionDouble(getOpt, StringTable.GetString(96416), optB)
                    Dim optC As New OptionDouble(SingletonHolder500.GetValue(currentLast))
                    SingletonHolder482.AddOptionDouble(getOpt, StringTable.GetString(96446), optC)
                    Dim optD As New OptionDouble(SingletonHolder518.GetValue(currentLast))
                    SingletonHolder482.AddOptionDouble(getOpt, StringTable.GetString(96394), optD)
                    Dim optE As New OptionDouble(LastReaderP.GetValue(currentLast))
                    SingletonHolder482.AddOptionDouble(getOpt, StringTable.GetString(96408), optE)
                    ' RhinoCommon's OptionToggle takes the initial value followed by the off and
                    ' on labels. All eight toggles share strings 96407 and 96490 as those labels
                    ' and differ only in their option names and initial sources.
                    Dim toggleA As New OptionToggle(SettingsToggleReaderA.GetValue(settings), StringTable.GetString(96407), StringTable.GetString(96490))
                    ToggleOptionAdder.Add(getOpt, StringTable.GetString(96494), toggleA)
                    Dim toggleB As New OptionToggle(SettingsToggleReaderB.GetValue(settings), StringTable.GetString(96407), StringTable.GetString(96490))
                    ToggleOptionAdder.Add(getOpt, StringTable.GetString(96506), toggleB)
                    Dim toggleC As New OptionToggle(SettingsToggleReaderC.GetValue(settings), StringTable.GetString(96407), StringTable.GetString(96490))
                    ToggleOptionAdder.Add(getOpt, StringTable.GetString(96501), toggleC)
                    Dim toggleD As New OptionToggle(SettingsToggleReaderD.GetValue(settings), StringTable.GetString(96407), StringTable.GetString(96490))
                    ToggleOptionAdder.Add(getOpt, StringTable.GetString(96474), toggleD)
                    Dim toggleE As New OptionToggle(SettingsToggleReaderE.GetValue(settings), StringTable.GetString(96407), StringTable.GetString(96490))
                    ToggleOptionAdder.Add(getOpt, StringTable.GetString(96469), toggleE)
                    Dim toggleF As New OptionToggle(CurveAnalyzer.IsSet(currentLast), StringTable.GetString(96407), StringTable.GetString(96490))
                    ToggleOptionAdder.Add(getOpt, StringTable.GetString(96293), toggleF)
                    Dim optF As New OptionDouble(CDbl(initialCount))
                    SingletonHolder482.AddOptionDouble(getOpt, StringTable.GetString(96316), optF)
                    Dim toggleG As New OptionToggle(FlagSettingsReader.Read(currentLast), StringTable.GetString(96407), StringTable.GetString(96490))
                    ToggleOptionAdder.Add(getOpt, StringTable.GetString(96284), toggleG)
                    Dim toggleH As New OptionToggle(SubDEnabledCheck.IsEnabled(currentLast), StringTable.GetString(96407), StringTable.GetString(96490))
                    ToggleOptionAdder.Add(getOpt, StringTable.GetString(96356), toggleH)
                    Dim inputResult As GetResult
                    ' Each pass calls Get. A CommandResult different from entry 0 ends the loop. A
                    ' GetResult equal to entry 1 copies every option and toggle back into Last and
                    ' settings and prompts again. Any other result ends the loop.
                    Do
                        inputResult = SingletonHolder483.Get(getOpt)
                        If CInt(SingletonHolder484.CommandResult(getOpt)) <> DataTables.GetInt(0) Then
                            Exit Do
                        End If
                        If CInt(inputResult) = DataTables.GetInt(1) Then
                            ' Values are written back on every option pass, not only at the end,
                            ' so Last and settings already hold the user's latest choices when the
                            ' loop exits through a later non-option result.
                            PointAdder2.SetValue(currentLast, SingletonHolder485.CurrentValue(optA))
                            SingletonHolder503.SetValue(currentLast, SingletonHolder485.CurrentValue(optB))
                            SingletonHolder501.SetValue(currentLast, SingletonHolder485.CurrentValue(optC))
                            SingletonHolder521.SetValue(currentLast, SingletonHolder485.CurrentValue(optD))
                            LengthAdder.SetValue(currentLast, SingletonHolder485.CurrentValue(optE))
                            SettingsToggleWriterA.SetValue(settings, ToggleReader.GetCurrentValue(toggleA))
                            SettingsToggleWriterB.SetValue(settings, ToggleReader.GetCurrentValue(toggleB))
                            SettingsToggleWriterC.SetValue(settings, ToggleReader.GetCurrentValue(toggleC))
                            SettingsToggleWriterD.SetValue(settings, ToggleReader.GetCurrentValue(toggleD))
                            SettingsToggleWriterE.SetValue(settings, ToggleReader.GetCurrentValue(toggleE))
                            ' toggleF is applied through ParameterApplier. That same call runs
                            ' again after the form setup with a flag taken from the Foot, writing
                            ' to Last a second time.
                            ParameterApplier.Apply(currentLast, ToggleReader.GetCurrentValue(toggleF))
                            LastValueSetter.SetValue(currentLast, SingletonHolder485.CurrentValue(optF))
                            LastFlagSetter.SetValue(currentLast, ToggleReader.GetCurrentValue(toggleG))
                            SubDEnabledSetter.SetValue(currentLast, ToggleReader.GetCurrentValue(toggleH))
                        Else
                            Exit Do
                        End If
                    Loop
                    ' One variable serves four prompts. Each time it is seeded from a settings
                    ' text, passed to TextInput.GetString with its prompt string and an entry-0
                    ' flag, and written back to the matching settings text, in the order A, B, C,
                    ' D.
                    Dim inputText As String = SettingsTextReaderA.GetValue(settings)
                    TextInput.GetString(StringTable.GetString(96321), DataTables.GetInt(0) <> 0, inputText)
                    SettingsTextWriterA.SetValue(settings, inputText)
                    inputText = SettingsTextReaderB.GetValue(settings)
                    TextInput.GetString(StringTable.GetString(96232), DataTables.GetInt(0) <> 0, inputText)
                    SettingsTextWriterB.SetValue(settings, inputText)
                    inputText = SettingsTextReaderC.GetValue(settings)
                    TextInput.GetString(StringTable.GetString(96050), DataTables.GetInt(0) <> 0, inputText)
                    SettingsTextWriterC.SetValue(settings, inputText)
                    inputText = SettingsTextReaderD.GetValue(settings)
                    TextInput.GetString(StringTable.GetString(96086), DataTables.GetInt(0) <> 0, inputText)
                    SettingsTextWriterD.SetValue(settings, inputText)
                    ' If Last's state flag is not set, the feature named by string 95818 must be
                    ' available. If it is, the flag is set on the Last fetched from the instance.
                    ' Otherwise a message is shown, redraw is restored and the command stops,
                    ' after the option values were already written.
                    If Not LastStateCheck.IsSet(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) Then
                        If FeatureCheck.IsAvailable(StringTable.GetString(95818)) Then
                            LastFeatureSetter.SetValue(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                        Else
                            SingletonHolder478.Show(StringTable.GetString(95834), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(90410))
                            RedrawToggle.SetEnabled(DataTables.GetInt(2) <> 0)
                            Return
                        End If
                    End If
                End If
                ' A valid document enables the conduit with entry 2. Otherwise the conduit gets
                ' entry 0 and currentFoot is replaced by the Foot from ViewSource, so every later
                ' Foot reading, factor and displayed value uses that replacement.
                If DocumentValidator.IsValid(rhdoc) Then
                    ConduitControl.SetEnabled(settings, DataTables.GetInt(2) <> 0)
                Else
                    ConduitControl.SetEnabled(settings, DataTables.GetInt(0) <> 0)
                    currentFoot = ViewSource.GetFoot()
                End If
                ' A new form is created on every run that reaches here, whatever no_plug is. Its
                ' controls are touched only in blocks keyed on no_plug's 0/1 form matching entry
                ' 0.
                panelForm = MainFormFactory.Create()
                If If(no_plug, 1, 0) = DataTables.GetInt(0) Then
                    ' Three controls are first made visible with captions from strings 95660,
                    ' 95655 and 95631. They are hidden again only when FlagCheck holds and the
                    ' combined settings test encodes to entry 0.
                    SingletonHolder475.SetVisible(ParentAccessor.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    SingletonHolder475.SetVisible(ChartSeriesHost.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    SingletonHolder475.SetVisible(ChildAccessor.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    ControlTextSetter.SetText(ParentAccessor.GetControl(panelForm), StringTable.GetString(95660))
                    ControlTextSetter.SetText(ChartSeriesHost.GetControl(panelForm), StringTable.GetString(95655))
                    ControlTextSetter.SetText(ChildAccessor.GetControl(panelForm), StringTable.GetString(95631))
                    If FlagCheck.IsSet(settings) Then
                        ' The inner test joins SettingsFlagCheck and the comparison with string
                        ' 95629 using a non-short-circuiting And. The 1/0 form of that whole
                        ' result is what gets compared with entry 0.
                        If If(SettingsFlagCheck.IsSet(settings) And SingletonHolder574.Compare(DocumentSettingsReader.Read(settings), StringTable.GetString(95629), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0), 1, 0) = DataTables.GetInt(0) Then
                            SingletonHolder475.SetVisible(ParentAccessor.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                            SingletonHolder475.SetVisible(ChartSeriesHost.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                            SingletonHolder475.SetVisible(ChildAccessor.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        End If
                    End If
                    Dim newHeight As Integer
                    Dim location As Point = PointFactory.GetLocation(FormHandleProvider.GetControl(panelForm))
                    ' The height is the location offset plus the converted control size times
                    ' table entry 1. For example, an offset of 40 and a converted size of 25 give
                    ' 40 + 25 × k, where k is that entry, and the result is stored through
                    ' DocumentAccessor.SetValue.
                    newHeight = PointOffsetReader.Read(location) + ScalarConverter.Convert(FormHandleProvider.GetControl(panelForm)) * DataTables.GetInt(1)
                    DocumentAccessor.SetValue(panelForm, newHeight)
                    ' Both branches compute the same form size: the coordinate plus FormControlB's
                    ' size times table double 59, rounded and converted to Integer. Only the flag
                    ' set on FormControlA depends on the comparison with string 95616.
                    If SingletonHolder574.Compare(SingletonHolder573.GetText(SingletonHolder455.GetInstance()), StringTable.GetString(95616), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Then
                        ControlFlagSetter.SetFlag(FormControlA.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                        location = PointFactory.GetLocation(FormControlB.GetControl(panelForm))
                        FormSizeSetter.SetValue(panelForm, CInt(SingletonHolder465.Round(PointCoordinateReader.Read(location) + ControlSizeReader.Read(FormControlB.GetControl(panelForm)) * DataTables.GetDouble(59))))
                    Else
                        ControlFlagSetter.SetFlag(FormControlA.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        location = PointFactory.GetLocation(FormControlB.GetControl(panelForm))
                        FormSizeSetter.SetValue(panelForm, CInt(SingletonHolder465.Round(PointCoordinateReader.Read(location) + ControlSizeReader.Read(FormControlB.GetControl(panelForm)) * DataTables.GetDouble(59))))
                    End If
                End If
                ' Every path reaching this point writes Last's parameter from the Foot flag
                ' through ParameterApplier. This happens after the command-line toggle was
                ' applied.
                If FootFlagCheck.IsSet(currentFoot) Then
                    ParameterApplier.Apply(currentLast, DataTables.GetInt(2) <> 0)
                Else
                    ParameterApplier.Apply(currentLast, DataTables.GetInt(0) <> 0)
                End If
                ' Three fixed values are set before the branches below: Insert text from string
                ' 95621, a curve parameter from table double 21, and Last text from string 95717.
                InsertTextSetter.SetValue(currentInsert, StringTable.GetString(95621))
                CurveParameterSetter.SetValue(currentLast, DataTables.GetDouble(21))
                LastTextSetter.SetValue(currentLast, StringTable.GetString(95717))
                ' The same condition is tested here, in the next block, and before the final
                ' calculation: FlagCheck or ModeCheck encoding to entry 0. The first block sets
                ' two captions and two Last integers; the second fills the factors.
                If If(FlagCheck.IsSet(settings), 1, 0) = DataTables.GetInt(0) Or If(ModeCheck.IsActive(settings), 1, 0) = DataTables.GetInt(0) Then
                    If If(no_plug, 1, 0) = DataTables.GetInt(0) Then
                        ChartBinder.SetText(FormControlC.GetControl(panelForm), StringTable.GetString(95730))
                        ChartBinder.SetText(FormControlD.GetControl(panelForm), StringTable.GetString(95729))
                    End If
                    ' When the condition holds, ItemWriter and SlotFlagWriter get table entries 58
                    ' and 7. Otherwise both get entry 0 and the two captions are set to empty
                    ' text.
                    ItemWriter.Write(currentLast, DataTables.GetInt(58))
                    SlotFlagWriter.Write(currentLast, DataTables.GetInt(7))
                Else
                    If If(no_plug, 1, 0) = DataTables.GetInt(0) Then
                        ChartBinder.SetText(FormControlC.GetControl(panelForm), "")
                        ChartBinder.SetText(FormControlD.GetControl(panelForm), "")
                    End If
                    ItemWriter.Write(currentLast, DataTables.GetInt(0))
                    SlotFlagWriter.Write(currentLast, DataTables.GetInt(0))
                End If
                If If(FlagCheck.IsSet(settings), 1, 0) = DataTables.GetInt(0) Or If(ModeCheck.IsActive(settings), 1, 0) = DataTables.GetInt(0) Then
                    If If(no_plug, 1, 0) = DataTables.GetInt(0) Then
                        SingletonHolder475.SetVisible(FirstChartBinder.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                        SingletonHolder475.SetVisible(SecondChartBinder.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                        SingletonHolder475.SetVisible(ShapeOffsetBinder.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                        SingletonHolder475.SetVisible(ThirdChartBinder.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                        SingletonHolder475.SetVisible(FourthChartBinder.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    End If
                    ' Each of the five Last values is refilled from DataTables only while it
                    ' equals table double 13. The defaults are the same entries that seed the
                    ' command-line prompt.
                    If SingletonHolder468.GetValue(currentLast) = DataTables.GetDouble(13) Then
                        PointAdder2.SetValue(currentLast, DataTables.GetDouble(162))
                    End If
                    If SingletonHolder502.GetValue(currentLast) = DataTables.GetDouble(13) Then
                        SingletonHolder503.SetValue(currentLast, DataTables.GetDouble(163))
                    End If
                    If SingletonHolder500.GetValue(currentLast) = DataTables.GetDouble(13) Then
                        SingletonHolder501.SetValue(currentLast, DataTables.GetDouble(164))
                    End If
                    If LastReaderP.GetValue(currentLast) = DataTables.GetDouble(13) Then
                        LengthAdder.SetValue(currentLast, DataTables.GetDouble(53))
                    End If
                    If SingletonHolder518.GetValue(currentLast) = DataTables.GetDouble(13) Then
                        SingletonHolder521.SetValue(currentLast, DataTables.GetDouble(165))
                    End If
                    ' In this branch factorA and factorB come straight from Last readings, and
                    ' factorC from AngleCalculator on Last.
                    factorA = SingletonHolder468.GetValue(currentLast)
                    factorB = SingletonHolder518.GetValue(currentLast)
                    factorC = AngleCalculator.Calculate(currentLast)
                    If If(no_plug, 1, 0) = DataTables.GetInt(0) Then
                        EnabledSetter.SetEnabled(FormControlE.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                        EnabledSetter.SetEnabled(FormControlF.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                        ' Enabling FormControlE and F is paired with writing the same entry-2 flag
                        ' to settings toggles D and E. The Else branch writes entry 0 to both the
                        ' controls and the toggles.
                        SettingsToggleWriterD.SetValue(settings, DataTables.GetInt(2) <> 0)
                        SettingsToggleWriterE.SetValue(settings, DataTables.GetInt(2) <> 0)
                    End If
                Else
                    If If(no_plug, 1, 0) = DataTables.GetInt(0) Then
                        SingletonHolder475.SetVisible(FirstChartBinder.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        SingletonHolder475.SetVisible(SecondChartBinder.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        SingletonHolder475.SetVisible(ShapeOffsetBinder.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        SingletonHolder475.SetVisible(ThirdChartBinder.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        SingletonHolder475.SetVisible(FourthChartBinder.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                    End If
                    ' In this branch a length value equal to table double 13 is filled from the
                    ' Foot through FootReaderF, instead of from the DataTables default used in the
                    ' other branch.
                    If LastReaderP.GetValue(currentLast) = DataTables.GetDouble(13) Then
                        LengthAdder.SetValue(currentLast, FootReaderF.Read(currentFoot))
                    End If
                    ' CurveAnalyzer decides which of FormControlG and H is checked. Both are then
                    ' hidden just below, and they are checked again from CurveAnalyzer before the
                    ' form is shown.
                    If CurveAnalyzer.IsSet(currentLast) Then
                        If If(no_plug, 1, 0) = DataTables.GetInt(0) Then
                            CheckedSetter.SetChecked(FormControlG.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                            CheckedSetter.SetChecked(FormControlH.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        End If
                    Else
                        If If(no_plug, 1, 0) = DataTables.GetInt(0) Then
                            CheckedSetter.SetChecked(FormControlG.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                            CheckedSetter.SetChecked(FormControlH.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                        End If
                    End If
                    If If(no_plug, 1, 0) = DataTables.GetInt(0) Then
                        SingletonHolder475.SetVisible(FormControlG.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        SingletonHolder475.SetVisible(FormControlH.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        EnabledSetter.SetEnabled(FormControlE.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        EnabledSetter.SetEnabled(FormControlF.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                        SettingsToggleWriterD.SetValue(settings, DataTables.GetInt(0) <> 0)
                        SettingsToggleWriterE.SetValue(settings, DataTables.GetInt(0) <> 0)
                    End If
                    ' factorA always comes from ScaleCalculator on the Foot. The other factors
                    ' prefer a Foot reading and fall back to a Last value only when that reading
                    ' equals table double 13. For example, a FootReaderC reading equal to that
                    ' entry makes factorB the SingletonHolder518 value instead.
                    factorA = ScaleCalculator.Calculate(currentFoot)
                    If If(FootReaderC.Read(currentFoot) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                        factorB = FootReaderC.Read(currentFoot)
                    Else
                        factorB = SingletonHolder518.GetValue(currentLast)
                    End If
                    If If(TolerancePolicy.GetValue(currentFoot) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                        factorC = TolerancePolicy.GetValue(currentFoot)
                    Else
                        factorC = AngleCalculator.Calculate(currentLast)
                    End If
                    If If(FootReaderG.Read(currentFoot) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                        factorD = FootReaderG.Read(currentFoot)
                    Else
                        factorD = SingletonHolder502.GetValue(currentLast)
                    End If
                    If If(FootReaderH.Read(currentFoot) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                        factorE = FootReaderH.Read(currentFoot)
                    Else
                        factorE = SingletonHolder500.GetValue(currentLast)
                    End If
                End If
                ' Each ratio step first records through OptionWriter, under its own string name,
                ' whether the ratio's equality with table double 13 encodes to entry 0. Only then
                ' may it substitute the ratio's table default, so the recorded flag reflects the
                ' value before substitution.
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95735), If(ratioA = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioA = DataTables.GetDouble(13) Then
                    ratioA = DataTables.GetDouble(166)
                End If
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95697), If(ratioB = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioB = DataTables.GetDouble(13) Then
                    ratioB = DataTables.GetDouble(167)
                End If
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95525), If(ratioC = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioC = DataTables.GetDouble(13) Then
                    ratioC = DataTables.GetDouble(168)
                End If
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95497), If(ratioD = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioD = DataTables.GetDouble(13) Then
                    ratioD = DataTables.GetDouble(169)
                End If
                ' The Foot mode picks which of ratioA to ratioD scales factorA into LastWriterA,
                ' by matching table doubles 13, 21, 1 and 58 in that order. A mode equal to none
                ' of them leaves LastWriterA unwritten on this run.
                If FootModeReader.Read(currentFoot) = DataTables.GetDouble(13) Then
                    LastWriterA.SetValue(currentLast, ratioA * factorA)
                ElseIf FootModeReader.Read(currentFoot) = DataTables.GetDouble(21) Then
                    LastWriterA.SetValue(currentLast, ratioB * factorA)
                ElseIf FootModeReader.Read(currentFoot) = DataTables.GetDouble(1) Then
                    LastWriterA.SetValue(currentLast, ratioC * factorA)
                ElseIf FootModeReader.Read(currentFoot) = DataTables.GetDouble(58) Then
                    LastWriterA.SetValue(currentLast, ratioD * factorA)
                End If
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95517), If(ratioE = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioE = DataTables.GetDouble(13) Then
                    ratioE = DataTables.GetDouble(170)
                End If
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95575), If(ratioF = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioF = DataTables.GetDouble(13) Then
                    ratioF = DataTables.GetDouble(171)
                End If
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95411), If(ratioG = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioG = DataTables.GetDouble(13) Then
                    ratioG = DataTables.GetDouble(172)
                End If
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95391), If(ratioH = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioH = DataTables.GetDouble(13) Then
                    ratioH = DataTables.GetDouble(13)
                End If
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95483), If(ratioI = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioI = DataTables.GetDouble(13) Then
                    ratioI = DataTables.GetDouble(13)
                End If
                ' Each of these five Last values is a ratio times a factor, paired E/A, F/B, G/C,
                ' H/D and I/E. For example, a ratio of 0.5 with a factor of 12 writes 6.
                LastWriterB.SetValue(currentLast, ratioE * factorA)
                LastWriterC.SetValue(currentLast, ratioF * factorB)
                LastWriterD.SetValue(currentLast, ratioG * factorC)
                LastWriterE.SetValue(currentLast, ratioH * factorD)
                LastWriterF.SetValue(currentLast, ratioI * factorE)
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95271), If(ratioJ = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioJ = DataTables.GetDouble(13) Then
                    ratioJ = DataTables.GetDouble(83)
                End If
                OptionWriter.Write(ByteSource.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(95237), If(ratioK = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0))
                If ratioK = DataTables.GetDouble(13) Then
                    ratioK = DataTables.GetDouble(83)
                End If
                ' Reads of Last are interleaved with writes to the same object here, so each value
                ' is computed from what Last returns at that point. The order of these lines is
                ' therefore part of the result.
                LastWriterG.SetValue(currentLast, DataTables.GetDouble(59))
                LastWriterH.SetValue(currentLast, LastReaderA.GetValue(currentLast) * DataTables.GetDouble(1))
                ' The sums written are B + C here, D + E for LastWriterK, F + G + H for
                ' LastWriterN, I + J + K + L for LastWriterQ and M + N for LastWriterS. For
                ' example, B = 3 and C = 4 write 7.
                LastWriterI.SetValue(currentLast, LastReaderB.GetValue(currentLast) + LastReaderC.GetValue(currentLast))
                LastWriterJ.SetValue(currentLast, LastReaderA.GetValue(currentLast) * DataTables.GetDouble(1))
                LastWriterK.SetValue(currentLast, LastReaderD.GetValue(currentLast) + LastReaderE.GetValue(currentLast))
                LastWriterL.SetValue(currentLast, ratioJ * factorB)
                LastWriterM.SetValue(currentLast, LastReaderA.GetValue(currentLast) * DataTables.GetDouble(58))
                LastWriterN.SetValue(currentLast, LastReaderF.GetValue(currentLast) + LastReaderG.GetValue(currentLast) + LastReaderH.GetValue(currentLast))
                LastWriterO.SetValue(currentLast, ratioK * factorB)
                LastWriterP.SetValue(currentLast, LastReaderA.GetValue(currentLast) * DataTables.GetDouble(58))
                LastWriterQ.SetValue(currentLast, LastReaderI.GetValue(currentLast) + LastReaderJ.GetValue(currentLast) + LastReaderK.GetValue(currentLast) + LastReaderL.GetValue(currentLast))
                LastWriterR.SetValue(currentLast, LastReaderA.GetValue(currentLast) * DataTables.GetDouble(1))
                LastWriterS.SetValue(currentLast, LastReaderM.GetValue(currentLast) + LastReaderN.GetValue(currentLast))
                ' Precedence gives (the SingletonHolder518 value × table double 1) ÷ table double
                ' 58. Because this is Double arithmetic, a zero divisor yields infinity or NaN
                ' rather than an exception.
                DocumentPropertySetter.SetValue(currentLast, SingletonHolder518.GetValue(currentLast) * DataTables.GetDouble(1) / DataTables.GetDouble(58))
                ' These lines scale the SingletonHolder468 value by table doubles 83, 173, 130,
                ' 174 and 41. LastWriterV instead receives table double 161 directly.
                LastWriterT.SetValue(currentLast, SingletonHolder468.GetValue(currentLast) * DataTables.GetDouble(83))
                LastWriterU.SetValue(currentLast, DataTables.GetDouble(173) * SingletonHolder468.GetValue(currentLast))
                LastWriterV.SetValue(currentLast, DataTables.GetDouble(161))
                SingletonHolder491.SetValue(currentLast, DataTables.GetDouble(130) * SingletonHolder468.GetValue(currentLast))
                LastWriterW.SetValue(currentLast, DataTables.GetDouble(174) * SingletonHolder468.GetValue(currentLast))
                LastWriterX.SetValue(currentLast, DataTables.GetDouble(41) * SingletonHolder468.GetValue(currentLast))
                ' This is the same condition as before, but ModeCheck now reads settings fetched
                ' from the instance again. When it holds, CurveSelectionHelper works on Foot, Last
                ' and Insert together; otherwise Recalculator runs and the SingletonHolder521
                ' value is recomputed.
                If If(FlagCheck.IsSet(settings), 1, 0) = DataTables.GetInt(0) Or If(ModeCheck.IsActive(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
                    CurveSelectionHelper.Apply(currentFoot, currentLast, currentInsert)
                Else
                    Recalculator.Run()
                    ' Division binds before addition, so the value is the FootReaderC reading +
                    ' (LastReaderO ÷ the SingletonHolder520 result). For example, 10 + 6 ÷ 3 gives
                    ' 12, and a zero divisor gives infinity or NaN in Double arithmetic.
                    SingletonHolder521.SetValue(currentLast, FootReaderC.Read(currentFoot) + LastReaderO.GetValue(currentLast) / SingletonHolder520.GetValue(SingletonHolder519.GetValue(currentLast)))
                End If
                If If(no_plug, 1, 0) = DataTables.GetInt(0) Then
                    ' The LastReaderQ value is matched against table doubles 27, 21, 1, 58, 5 and
                    ' 53 in turn, and the first match checks one of six controls. A value matching
                    ' none checks nothing here.
                    If LastReaderQ.GetValue(currentLast) = DataTables.GetDouble(27) Then
                        CheckedSetter.SetChecked(FormControlI.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    ElseIf LastReaderQ.GetValue(currentLast) = DataTables.GetDouble(21) Then
                        CheckedSetter.SetChecked(FormControlJ.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    ElseIf LastReaderQ.GetValue(currentLast) = DataTables.GetDouble(1) Then
                        CheckedSetter.SetChecked(FormControlK.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    ElseIf LastReaderQ.GetValue(currentLast) = DataTables.GetDouble(58) Then
                        CheckedSetter.SetChecked(FormControlL.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    ElseIf LastReaderQ.GetValue(currentLast) = DataTables.GetDouble(5) Then
                        CheckedSetter.SetChecked(FormControlM.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    ElseIf LastReaderQ.GetValue(currentLast) = DataTables.GetDouble(53) Then
                        CheckedSetter.SetChecked(FormControlN.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    End If
                    ' CurveAnalyzer is called again here to check either FormControlG or
                    ' FormControlH, after the earlier branch may already have set or cleared both.
                    If CurveAnalyzer.IsSet(currentLast) Then
                        CheckedSetter.SetChecked(FormControlG.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    ElseIf If(CurveAnalyzer.IsSet(currentLast), 1, 0) = DataTables.GetInt(0) Then
                        CheckedSetter.SetChecked(FormControlH.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    End If
                    ' The Insert text is compared with strings 95353, 95304 and 95300 in order,
                    ' and the first equal one checks its control. Text matching none checks
                    ' nothing.
                    If SingletonHolder574.Compare(InsertTextReader.GetValue(currentInsert), StringTable.GetString(95353), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                        CheckedSetter.SetChecked(FormControlO.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    ElseIf SingletonHolder574.Compare(InsertTextReader.GetValue(currentInsert), StringTable.GetString(95304), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                        CheckedSetter.SetChecked(FormControlP.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    ElseIf SingletonHolder574.Compare(InsertTextReader.GetValue(currentInsert), StringTable.GetString(95300), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                        CheckedSetter.SetChecked(FormControlQ.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    End If
                    ' Three enable states follow the data: FormControlR from ConditionCheck on
                    ' Last, the layer option control from BrepExistenceCheck on Bottom, and the
                    ' option control from InsertFlagCheck on Insert.
                    If ConditionCheck.Check(currentLast) Then
                        EnabledSetter.SetEnabled(FormControlR.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    Else
                        EnabledSetter.SetEnabled(FormControlR.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                    End If
                    If BrepExistenceCheck.Exists(currentBottom) Then
                        EnabledSetter.SetEnabled(LayerOptionSource.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    Else
                        EnabledSetter.SetEnabled(LayerOptionSource.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                    End If
                    If InsertFlagCheck.IsSet(currentInsert) Then
                        EnabledSetter.SetEnabled(OptionSource.GetControl(panelForm), DataTables.GetInt(2) <> 0)
                    Else
                        EnabledSetter.SetEnabled(OptionSource.GetControl(panelForm), DataTables.GetInt(0) <> 0)
                    End If
                    ' Every displayed number is rounded through SingletonHolder464.Round with
                    ' table entry 2 as its second argument and then formatted. Nothing rounded is
                    ' written back to Last.
                    ChartBinder.SetText(FormControlS.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(ScaleCalculator.Calculate(currentFoot), DataTables.GetInt(2))))
                    ChartBinder.SetText(FormControlT.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(FootReaderG.Read(currentFoot), DataTables.GetInt(2))))
                    ChartBinder.SetText(FormControlU.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(FootReaderH.Read(currentFoot), DataTables.GetInt(2))))
                    ChartBinder.SetText(FormControlV.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(FootReaderF.Read(currentFoot), DataTables.GetInt(2))))
                    ChartBinder.SetText(FormControlW.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(FootReaderC.Read(currentFoot), DataTables.GetInt(2))))
                    ChartBinder.SetText(FirstChartBinder.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder468.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(SecondChartBinder.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder502.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(ShapeOffsetBinder.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder500.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(ThirdChartBinder.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderP.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(FourthChartBinder.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder518.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(FormControlX.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderA.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(FormControlY.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderB.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(FormControlZ.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderC.GetValue(currentLast), DataTables.GetInt(2))))
                    ' Each sum label is recomputed from the same readers as the part labels beside
                    ' it and rounded once after adding. It can therefore differ from the sum of
                    ' the shown parts: rounding to two places, parts of 1.004 each show 1.00 while
                    ' their sum shows 2.01.
                    LabelTextSetter.SetText(SumLabelA.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderB.GetValue(currentLast) + LastReaderC.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(PartLabelA.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderD.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(PartLabelB.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderE.GetValue(currentLast), DataTables.GetInt(2))))
                    LabelTextSetter.SetText(SumLabelB.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderD.GetValue(currentLast) + LastReaderE.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(PartLabelC.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderM.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(PartLabelD.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderN.GetValue(currentLast), DataTables.GetInt(2))))
                    LabelTextSetter.SetText(SumLabelC.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderM.GetValue(currentLast) + LastReaderN.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(PartLabelE.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderG.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(PartLabelF.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderH.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(PartLabelG.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderF.GetValue(currentLast), DataTables.GetInt(2))))
                    ' The sum adds readers G, F and H, the same three that LastWriterN summed,
                    ' while the three part labels show G, H and F.
                    LabelTextSetter.SetText(SumLabelD.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderG.GetValue(currentLast) + LastReaderF.GetValue(currentLast) + LastReaderH.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(ParentHandleProvider.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderJ.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(PartLabelH.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderL.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(PartLabelI.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderI.GetValue(currentLast), DataTables.GetInt(2))))
                    ChartBinder.SetText(PartLabelJ.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderK.GetValue(currentLast), DataTables.GetInt(2))))
                    ' SumLabelE adds J, I, K and L, the same four readers LastWriterQ summed,
                    ' while ParentHandleProvider's control shows J alone.
                    LabelTextSetter.SetText(SumLabelE.GetControl(panelForm), NumberFormatter.Format(SingletonHolder464.Round(LastReaderJ.GetValue(currentLast) + LastReaderI.GetValue(currentLast) + LastReaderK.GetValue(currentLast) + LastReaderL.GetValue(currentLast), DataTables.GetInt(2))))
                    ' Redraw is restored before the form is shown through DialogHost.Show with the
                    ' owner returned by ColorSource.GetOwner.
                    RedrawToggle.SetEnabled(DataTables.GetInt(2) <> 0)
                    DialogHost.Show(panelForm, ColorSource.GetOwner())
                Else
                    ' On the report path, isEmpty starts from entry 0. It takes entry 2 only when
                    ' settings text B compares equal to the empty string, that is, when Compare
                    ' returns entry 0.
                    Dim isEmpty As Boolean = DataTables.GetInt(0) <> 0
                    If SingletonHolder574.Compare(SettingsTextReaderB.GetValue(settings), "", DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                        isEmpty = DataTables.GetInt(2) <> 0
                    End If
                    ' ReportWriter receives the settings texts in the order A, B, D, C, which
                    ' differs from the prompt order A, B, C, D. Argument positions must be kept in
                    ' step with ReportWriter's parameters.
                    ReportWriter.Write(DataTables.GetInt(2) <> 0, SettingsTextReaderA.GetValue(settings), SettingsTextReaderB.GetValue(settings), SettingsTextReaderD.GetValue(settings), SettingsTextReaderC.GetValue(settings), isEmpty)
                    RedrawToggle.SetEnabled(DataTables.GetInt(2) <> 0)
                End If
                ' After the dialog or report, the instance's view is paired and bound again. Then
                ' the active view's handle is refreshed and two viewport settings get entry 0,
                ' with the active view looked up afresh for each call.
                SingletonHolder533.SetView(SingletonHolder531.GetViews(rhdoc), SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
                ViewportBinder.Bind(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(rhdoc)), DataTables.GetInt(2) <> 0)
                ViewportRefresher.Refresh(ViewHandleResolver.Resolve(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(rhdoc))))
                ViewportSetterA.SetValue(ViewHandleResolver.Resolve(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(rhdoc))), DataTables.GetInt(0) <> 0)
                ViewportSetterB.SetValue(ViewHandleResolver.Resolve(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(rhdoc))), DataTables.GetInt(0) <> 0)
                ' PluginFinisher runs only on this main path. The not-ready branch, the failed
                ' value check, the tolerance message, the answered question and the
                ' missing-feature abort all end without it.
                PluginFinisher.Finish(SingletonHolder455.GetInstance())
            End If
        End If
    End Sub

End Class
