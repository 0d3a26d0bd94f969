' Refreshes the options form from the active document's settings so that each control mirrors a
' stored value. RefreshControlStates fetches four settings objects (document, last, insert and
' bottom) for the index returned by SingletonHolder455.GetDocumentIndex, then walks them in a
' fixed order. For each one it sets text, toggles per-control state through EnabledSetter,
' ControlStateSetter, SingletonHolder475 or CheckedSetter, and finally applies form-wide changes.
' A few numeric settings are also written back to the shared settings objects before they are
' shown, so running a refresh can change stored state as well as the screen.
Partial Public Class OptionsForm
    Inherits System.Windows.Forms.Form

#Region "FUNCTIONS */"
    ''' <summary>
    ''' Has the (sender, e) shape of an event handler and ignores both arguments, so it can be wired
    ''' to any event or called directly. It reads only shared settings, so its result depends on the
    ''' document index at the moment it runs. Most lines follow one pattern: a reader returns a
    ''' Boolean, and the Then branch passes the NumericConstants.GetInt(2) flag while the Else
    ''' branch passes the GetInt(0) flag to the same setter on the same control.
    ''' </summary>
    Private Sub RefreshControlStates(sender As Object, e As EventArgs)

        ' Each of the four lookups uses the same document index. Later lines sometimes call the
        ' getters again instead of using these locals, so they rely on the index and the returned
        ' objects staying the same for the whole refresh.
        Dim docSettings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())
        Dim lastSettings As Last = SingletonHolder456.GetLastSettings(SingletonHolder455.GetDocumentIndex())
        Dim insertsett As Insert = SingletonHolder457.GetInsertSettings(SingletonHolder455.GetDocumentIndex())
        Dim bottonD As Bottom = SingletonHolder535.GetBottomSettings(SingletonHolder455.GetDocumentIndex())

        'PROFILE
        ChartBinder.SetText(ControlLocatorG.GetControl(Me), DataClient.GetValue(ByteSource.GetProfile(SingletonHolder455.GetDocumentIndex()), StringTable.GetString(83155)))

        'DEFAULT WINDOW
        If SingletonHolder574.CompareText(SingletonHolder573.GetSetting(SingletonHolder455.GetDocumentIndex()), StringTable.GetString(82948), NumericConstants.GetInt(0) <> 0) = NumericConstants.GetInt(0) Then
            ControlStateSetter.Apply(ControlLocatorH.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            ControlStateSetter.Apply(ControlLocatorI.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorJ.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            ' ControlLocatorJ and ControlLocatorK each receive two separate setters,
            ' SingletonHolder475 and ControlStateSetter. The first branch gives J the GetInt(2)
            ' flag and K the GetInt(0) flag for both setters.
            ControlStateSetter.Apply(ControlLocatorJ.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorK.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            ControlStateSetter.Apply(ControlLocatorK.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            ' After the states are set, H gets a string that is looked up, resolved through
            ' TextResolver and then passed through IntFormatter.
            ChartBinder.SetText(ControlLocatorH.GetControl(Me), IntFormatter.Format(TextResolver.Resolve(StringTable.GetString(83054))))
        ElseIf SingletonHolder574.CompareText(SingletonHolder573.GetSetting(SingletonHolder455.GetDocumentIndex()), StringTable.GetString(83066), NumericConstants.GetInt(0) <> 0) = NumericConstants.GetInt(0) Then
            ControlStateSetter.Apply(ControlLocatorK.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorK.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        End If

        ' FlagEvaluator turns a document-settings value into the Boolean that picks the branch,
        ' with two flag expressions passed as extra arguments. The same call shape is reused for
        ' every document-settings reader below.
        If FlagEvaluator.Evaluate(BrepSelector.Read(docSettings), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorL.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorL.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagCheckerC.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorM.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorM.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderA.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorN.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorN.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        ' The branch order here is reversed compared with its neighbours. When the bottom value
        ' equals GetDouble(13), control O receives the GetInt(0) flag, and any other value gives
        ' it the GetInt(2) flag.
        If SettingReaderB.Read(bottonD) = NumericConstants.GetDouble(13) Then EnabledSetter.Apply(ControlLocatorO.GetControl(Me), NumericConstants.GetInt(0) <> 0) Else EnabledSetter.Apply(ControlLocatorO.GetControl(Me), NumericConstants.GetInt(2) <> 0)

        ' The Boolean is mapped to 1 or 0 and then compared with GetInt(0), so the first branch
        ' runs when the reader returns False.
        If If(SettingReaderC.Read(bottonD), 1, 0) = NumericConstants.GetInt(0) Then
            EnabledSetter.Apply(ControlLocatorE.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            SingletonHolder475.Apply(ControlLocatorF.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            ' When the setting is off, F shows GetInt(0) formatted as an integer rather than the
            ' stored number. The stored number is shown only in the other branch, through
            ' NumberFormatter.
            ChartBinder.SetText(ControlLocatorF.GetControl(Me), IntFormatter.Format(NumericConstants.GetInt(0)))
        Else
            EnabledSetter.Apply(ControlLocatorE.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorF.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            ChartBinder.SetText(ControlLocatorF.GetControl(Me), NumberFormatter.Format(SettingReaderD.Read(bottonD)))
        End If

        ' Control P is touched only when the check is True. In the Else branch only the form-level
        ' border applier runs, so P keeps its earlier state.
        If BrepExistenceCheck.Read(bottonD) Then
            EnabledSetter.Apply(ControlLocatorP.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            FormBorderApplier.Apply(Me, NumericConstants.GetInt(2) <> 0)
        Else
            FormBorderApplier.Apply(Me, NumericConstants.GetInt(0) <> 0)
        End If

        If SettingReaderE.Read(bottonD) Then EnabledSetter.Apply(ControlLocatorQ.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorQ.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderF.Read(bottonD) Then EnabledSetter.Apply(ControlLocatorR.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorR.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagReader.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorS.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorS.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderG.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorT.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorT.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderH.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorU.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorU.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderI.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorV.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorV.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderJ.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorW.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorW.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderK.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorX.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorX.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        ' FlagSettingsReader is read again near the end to drive FormSizeApplier, so this one
        ' setting affects both control Y and the form.
        If FlagSettingsReader.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorY.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorY.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderL.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorZ.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorZ.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderM.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorAA.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAA.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderN.Read(bottonD) Then EnabledSetter.Apply(ControlLocatorAB.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAB.GetControl(Me), NumericConstants.GetInt(0) <> 0)

        ' The same document setting is read up to three times and compared with three string-table
        ' entries. The first match marks one of AC, AD or AE as checked. Nothing is unchecked
        ' here, and a value that matches none leaves all three unchanged.
        If SingletonHolder574.CompareText(SettingReaderO.Read(docSettings), StringTable.GetString(83018), NumericConstants.GetInt(0) <> 0) = NumericConstants.GetInt(0) Then
            CheckedSetter.Apply(ControlLocatorAC.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        ElseIf SingletonHolder574.CompareText(SettingReaderO.Read(docSettings), StringTable.GetString(82815), NumericConstants.GetInt(0) <> 0) = NumericConstants.GetInt(0) Then
            CheckedSetter.Apply(ControlLocatorAD.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        ElseIf SingletonHolder574.CompareText(SettingReaderO.Read(docSettings), StringTable.GetString(82800), NumericConstants.GetInt(0) <> 0) = NumericConstants.GetInt(0) Then
            CheckedSetter.Apply(ControlLocatorAE.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        End If

        ' This line fetches the document settings again through SingletonHolder476 instead of
        ' using docSettings, so it sees the same object only if that getter returns the same
        ' instance for the same index.
        If FlagEvaluator.Evaluate(ElementReader.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorAF.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAF.GetControl(Me), NumericConstants.GetInt(0) <> 0)

        ' One setting switches C through EnabledSetter and the group AG to AM through
        ' SingletonHolder475. Both branches touch the same eight controls, so the group always
        ' ends up in a known state.
        If SubDEnabledCheck.Read(lastSettings) Then
            EnabledSetter.Apply(ControlLocatorC.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorAG.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorAH.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorAI.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorAJ.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorAK.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorAL.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorAM.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        Else
            EnabledSetter.Apply(ControlLocatorC.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            SingletonHolder475.Apply(ControlLocatorAG.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            SingletonHolder475.Apply(ControlLocatorAH.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            SingletonHolder475.Apply(ControlLocatorAI.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            SingletonHolder475.Apply(ControlLocatorAJ.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            SingletonHolder475.Apply(ControlLocatorAK.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            SingletonHolder475.Apply(ControlLocatorAL.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            SingletonHolder475.Apply(ControlLocatorAM.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        End If

        ' This runs after the group block, so AL gets a second, separate setter call that depends
        ' on its own setting.
        If SettingReaderP.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorAL.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAL.GetControl(Me), NumericConstants.GetInt(0) <> 0)

        ' Values are corrected before display. If the stored value equals GetDouble(13), it is
        ' replaced with GetDouble(24) in the last settings object. The text box below then
        ' re-reads the value, so it shows the replacement. For example, a stored value equal to
        ' GetDouble(13) is written back as GetDouble(24) and displayed in that form.
        If SettingReaderQ.Read(SingletonHolder456.GetLastSettings(SingletonHolder455.GetDocumentIndex())) = NumericConstants.GetDouble(13) Then SettingWriterA.Write(SingletonHolder456.GetLastSettings(SingletonHolder455.GetDocumentIndex()), NumericConstants.GetDouble(24))
        ChartBinder.SetText(ControlLocatorAK.GetControl(Me), NumberFormatter.Format(SettingReaderQ.Read(SingletonHolder456.GetLastSettings(SingletonHolder455.GetDocumentIndex()))))
        ' This follows the same replace-then-show rule as the value above, but for the insert
        ' settings, with the result shown in AM.
        If SettingReaderR.Read(SingletonHolder457.GetInsertSettings(SingletonHolder455.GetDocumentIndex())) = NumericConstants.GetDouble(13) Then SettingWriterB.Write(SingletonHolder457.GetInsertSettings(SingletonHolder455.GetDocumentIndex()), NumericConstants.GetDouble(24))
        ChartBinder.SetText(ControlLocatorAM.GetControl(Me), NumberFormatter.Format(SettingReaderR.Read(SingletonHolder457.GetInsertSettings(SingletonHolder455.GetDocumentIndex()))))
        ' A bottom-settings value equal to GetInt(0) is overwritten with GetInt(11). This value is
        ' written back but not displayed by this method.
        If SettingReaderS.Read(SingletonHolder535.GetBottomSettings(SingletonHolder455.GetDocumentIndex())) = NumericConstants.GetInt(0) Then SettingWriterC.Write(SingletonHolder535.GetBottomSettings(SingletonHolder455.GetDocumentIndex()), NumericConstants.GetInt(11))
        ' A lower bound: an insert value below GetDouble(21) is written back as GetDouble(222).
        ' The next line re-reads the value and rounds it to GetInt(0) decimal places through
        ' SingletonHolder464.Round before showing it in A.
        If ValueConverter.Read(SingletonHolder457.GetInsertSettings(SingletonHolder455.GetDocumentIndex())) < NumericConstants.GetDouble(21) Then RegistryWriter.Write(SingletonHolder457.GetInsertSettings(SingletonHolder455.GetDocumentIndex()), NumericConstants.GetDouble(222))
        ChartBinder.SetText(ControlLocatorA.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(ValueConverter.Read(SingletonHolder457.GetInsertSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(0))))
        ' A last-settings value below GetInt(2) is replaced with GetInt(40). It is then converted
        ' to Decimal, rounded to GetInt(0) places and formatted as a decimal for AN.
        If SettingReaderT.Read(SingletonHolder456.GetLastSettings(SingletonHolder455.GetDocumentIndex())) < NumericConstants.GetInt(2) Then SettingWriterD.Write(SingletonHolder456.GetLastSettings(SingletonHolder455.GetDocumentIndex()), NumericConstants.GetInt(40))
        ChartBinder.SetText(ControlLocatorAN.GetControl(Me), DecimalFormatter.Format(DecimalRounder.Round(New Decimal(SettingReaderT.Read(SingletonHolder456.GetLastSettings(SingletonHolder455.GetDocumentIndex()))), NumericConstants.GetInt(0))))

        ' Selects one of AG to AJ from a numeric setting that is read once for each comparison.
        ' The match is against GetDouble(13), 21, 1 and then 58, and only the matching control is
        ' marked checked. If nothing matches, none of the four is changed.
        If SettingReaderU.Read(lastSettings) = NumericConstants.GetDouble(13) Then
            CheckedSetter.Apply(ControlLocatorAG.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        ElseIf SettingReaderU.Read(lastSettings) = NumericConstants.GetDouble(21) Then
            CheckedSetter.Apply(ControlLocatorAH.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        ElseIf SettingReaderU.Read(lastSettings) = NumericConstants.GetDouble(1) Then
            CheckedSetter.Apply(ControlLocatorAI.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        ElseIf CInt(CUInt(If(SettingReaderU.Read(lastSettings) = NumericConstants.GetDouble(58), 1, 0)) > CUInt(NumericConstants.GetInt(0))) = NumericConstants.GetInt(1) Then
            CheckedSetter.Apply(ControlLocatorAJ.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        End If

        ' CurveMeasurer and CurveCheck are read again at the end for FormOptionApplier and
        ' FormVisibilityApplier, so each of them drives a control here and a form-level change
        ' later.
        If CurveMeasurer.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorB.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorB.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If CurveCheck.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorD.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorD.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        ' Each document-settings flag goes through FlagEvaluator before the enabled state of its
        ' control (AO to AS) is chosen.
        If FlagEvaluator.Evaluate(SettingReaderV.Read(docSettings), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorAO.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAO.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagEvaluator.Evaluate(SettingReaderW.Read(docSettings), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorAP.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAP.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagEvaluator.Evaluate(SettingReaderX.Read(docSettings), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorAQ.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAQ.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagEvaluator.Evaluate(ExtendedFlagReader.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorAR.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAR.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagEvaluator.Evaluate(Holder492.Read(docSettings), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorAS.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAS.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderY.Read(bottonD) Then EnabledSetter.Apply(ControlLocatorAT.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAT.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderZ.Read(bottonD) Then EnabledSetter.Apply(ControlLocatorAU.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAU.GetControl(Me), NumericConstants.GetInt(0) <> 0)

        ' FormControlLocator2 follows the insert setting. Both branches also call
        ' SingletonHolder475 on A with the same GetInt(2) flag.
        If SettingReaderAA.Read(insertsett) Then
            EnabledSetter.Apply(FormControlLocator2.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorA.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        Else
            EnabledSetter.Apply(FormControlLocator2.GetControl(Me), NumericConstants.GetInt(0) <> 0)
            SingletonHolder475.Apply(ControlLocatorA.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        End If

        If SettingReaderAB.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorAV.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAV.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If CurveClassifier.Read(lastSettings) Then EnabledSetter.Apply(ControlLocatorAW.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorAW.GetControl(Me), NumericConstants.GetInt(0) <> 0)

        ' Another single-selection group: AX, AY or AZ is marked checked when the value equals
        ' GetDouble(21), 1 or 5. No control is cleared, and other values leave all three
        ' unchanged.
        If SettingReaderAC.Read(lastSettings) = NumericConstants.GetDouble(21) Then
            CheckedSetter.Apply(ControlLocatorAX.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        ElseIf SettingReaderAC.Read(lastSettings) = NumericConstants.GetDouble(1) Then
            CheckedSetter.Apply(ControlLocatorAY.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        ElseIf SettingReaderAC.Read(lastSettings) = NumericConstants.GetDouble(5) Then
            CheckedSetter.Apply(ControlLocatorAZ.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        End If

        ' The insert settings drive BA to BC, and the bottom settings drive BD.
        If SettingReaderAD.Read(insertsett) Then EnabledSetter.Apply(ControlLocatorBA.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBA.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderAE.Read(insertsett) Then EnabledSetter.Apply(ControlLocatorBB.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBB.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SingletonHolder466.Read(insertsett) Then EnabledSetter.Apply(ControlLocatorBC.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBC.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderAF.Read(bottonD) Then EnabledSetter.Apply(ControlLocatorBD.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBD.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagEvaluator.Evaluate(Holder533.Read(docSettings), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorBE.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBE.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        ' This uses a fresh GetLastSettings call instead of lastSettings, so it relies on that
        ' getter returning the same object for the same index.
        If SettingReaderAG.Read(SingletonHolder456.GetLastSettings(SingletonHolder455.GetDocumentIndex())) Then EnabledSetter.Apply(ControlLocatorBF.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBF.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If SettingReaderAH.Read(docSettings) Then EnabledSetter.Apply(ControlLocatorBG.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBG.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        ' Five document-settings flags are each re-fetched through SingletonHolder476 and
        ' evaluated by FlagEvaluator, then mapped to BH through BL.
        If FlagEvaluator.Evaluate(SingletonSlot067.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorBH.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBH.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagEvaluator.Evaluate(SingletonSlot071.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorBI.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBI.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagEvaluator.Evaluate(SingletonSlot072.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorBJ.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBJ.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagEvaluator.Evaluate(SingletonSlot062.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorBK.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBK.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        If FlagEvaluator.Evaluate(SingletonSlot055.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then EnabledSetter.Apply(ControlLocatorBL.GetControl(Me), NumericConstants.GetInt(2) <> 0) Else EnabledSetter.Apply(ControlLocatorBL.GetControl(Me), NumericConstants.GetInt(0) <> 0)

        ' Four numeric document settings are rounded to GetInt(4) decimal places by
        ' SingletonHolder464.Round and then formatted for BM through BP.
        ChartBinder.SetText(ControlLocatorBM.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(SettingReaderAI.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(4))))
        ChartBinder.SetText(ControlLocatorBN.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(SettingReaderAJ.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(4))))
        ChartBinder.SetText(ControlLocatorBO.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(SettingReaderAK.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(4))))
        ChartBinder.SetText(ControlLocatorBP.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(SettingReaderAL.Read(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetDocumentIndex())), NumericConstants.GetInt(4))))

        ' The view mode marks either BQ or BR as checked, and neither is cleared here. It also
        ' gives BM the GetInt(2) or GetInt(0) flag through SingletonHolder475, which is the field
        ' filled in just above.
        If FlagEvaluator.Evaluate(ViewModeSource.Read(docSettings), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            CheckedSetter.Apply(ControlLocatorBQ.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorBM.GetControl(Me), NumericConstants.GetInt(2) <> 0)
        Else
            CheckedSetter.Apply(ControlLocatorBR.GetControl(Me), NumericConstants.GetInt(2) <> 0)
            SingletonHolder475.Apply(ControlLocatorBM.GetControl(Me), NumericConstants.GetInt(0) <> 0)
        End If

        ' The form-wide appliers run last, after every control has been set, and each takes Me
        ' with the flag chosen by a setting. Three of them reuse readers that were already used
        ' for individual controls above.
        If SettingReaderAM.Read(docSettings) Then FormLayoutApplier.Apply(Me, NumericConstants.GetInt(2) <> 0) Else FormLayoutApplier.Apply(Me, NumericConstants.GetInt(0) <> 0)
        If FlagSettingsReader.Read(lastSettings) Then FormSizeApplier.Apply(Me, NumericConstants.GetInt(2) <> 0) Else FormSizeApplier.Apply(Me, NumericConstants.GetInt(0) <> 0)
        If CurveCheck.Read(lastSettings) Then FormVisibilityApplier.Apply(Me, NumericConstants.GetInt(2) <> 0) Else FormVisibilityApplier.Apply(Me, NumericConstants.GetInt(0) <> 0)
        If CurveMeasurer.Read(lastSettings) Then FormOptionApplier.Apply(Me, NumericConstants.GetInt(2) <> 0) Else FormOptionApplier.Apply(Me, NumericConstants.GetInt(0) <> 0)
    End Sub

#End Region
End Class
