' Event handlers that move values between the form's controls, fixed entries looked up in
' DataTables, and the Last, Bottom and settings objects reached from
' SingletonHolder455.GetInstance(). The print-prep and page-layout handlers write lookup values
' into the Last object, and the layout handler then reads four of them back into text boxes. The
' export and preview handlers update the model first, from the Bottom text boxes or from a lookup
' flag, then run ExitHandler on the active document and show a StringTable prompt. The settings
' and options handlers set the enabled state of control groups from their check box and a flag
' read from the settings object. chkOptions links the two: the settings handler decides whether it
' is enabled, and the options handler reads its checked state.
Partial Public Class PrintPrepForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the columns, rows and spacing boxes from one of two sets of DataTables entries, chosen
    ''' by chkUseDefaults. Rows come from entry 6 in both branches.
    ''' </summary>
    Private Sub RunPrintPrepSequence(sender As Object, e As EventArgs)
        Dim shoeLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
        Dim useDefaults As Boolean = ControlChecker.IsChecked(Me.chkUseDefaults)

        If useDefaults Then
            ChartBinder.SetText(Me.txtColumns, IntFormatter.Format(DataTables.GetInt(5)))
            ChartBinder.SetText(Me.txtRows, IntFormatter.Format(DataTables.GetInt(6)))
            ChartBinder.SetText(Me.txtSpacing, NumberFormatter.Format(DataTables.GetDouble(193)))
        Else
            ChartBinder.SetText(Me.txtColumns, NumberFormatter.Format(DataTables.GetDouble(155)))
            ChartBinder.SetText(Me.txtRows, IntFormatter.Format(DataTables.GetInt(6)))
            ChartBinder.SetText(Me.txtSpacing, NumberFormatter.Format(DataTables.GetDouble(154)))
        End If

        ' This runs after either branch, so the Last receives entry 13 whatever chkUseDefaults
        ' holds.
        LastValueSetter.Apply(shoeLast, DataTables.GetDouble(13))
    End Sub

    ''' <summary>
    ''' The radio buttons are tested in order and only the first checked one acts. If none is
    ''' checked, neither the Last nor the boxes change. The boxes are filled by reading the Last
    ''' back after the setters run, so they show what the Last holds rather than the raw lookup
    ''' values.
    ''' </summary>
    Private Sub RunPageLayoutSequence(sender As Object, e As EventArgs)
        Dim shoeLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())

        If ControlChecker.IsChecked(Me.rdoLayout1) Then
            ' Only setters A, C, E and F run here. B and D keep whatever an earlier layout or
            ' other code left, and txtParamB and txtParamD display those older values.
            LastParamSetterC.Apply(shoeLast, DataTables.GetDouble(141))
            LastParamSetterA.Apply(shoeLast, DataTables.GetDouble(141))
            LastParamSetterE.Apply(shoeLast, DataTables.GetDouble(13))
            LastParamSetterF.Apply(shoeLast, DataTables.GetDouble(13))
            ChartBinder.SetText(Me.txtParamA, NumberFormatter.Format(LastParamReaderA.Read(shoeLast)))
            ChartBinder.SetText(Me.txtParamB, NumberFormatter.Format(LastParamReaderB.Read(shoeLast)))
            ChartBinder.SetText(Me.txtParamC, NumberFormatter.Format(LastParamReaderC.Read(shoeLast)))
            ChartBinder.SetText(Me.txtParamD, NumberFormatter.Format(LastParamReaderD.Read(shoeLast)))
        ElseIf ControlChecker.IsChecked(Me.rdoLayout2) Then
            ' All six setters run in this layout. D and E both take entry 58.
            LastParamSetterA.Apply(shoeLast, DataTables.GetDouble(140))
            LastParamSetterB.Apply(shoeLast, DataTables.GetDouble(725))
            LastParamSetterC.Apply(shoeLast, DataTables.GetDouble(726))
            LastParamSetterD.Apply(shoeLast, DataTables.GetDouble(58))
            LastParamSetterE.Apply(shoeLast, DataTables.GetDouble(58))
            LastParamSetterF.Apply(shoeLast, DataTables.GetDouble(23))
            ChartBinder.SetText(Me.txtParamA, NumberFormatter.Format(LastParamReaderA.Read(shoeLast)))
            ChartBinder.SetText(Me.txtParamB, NumberFormatter.Format(LastParamReaderB.Read(shoeLast)))
            ChartBinder.SetText(Me.txtParamC, NumberFormatter.Format(LastParamReaderC.Read(shoeLast)))
            ChartBinder.SetText(Me.txtParamD, NumberFormatter.Format(LastParamReaderD.Read(shoeLast)))
        ElseIf ControlChecker.IsChecked(Me.rdoLayout3) Then
            ' This layout matches layout 2 for E and F and differs only in the entries for A
            ' through D. Only A through D are read back, so E and F never appear on the form.
            LastParamSetterA.Apply(shoeLast, DataTables.GetDouble(138))
            LastParamSetterB.Apply(shoeLast, DataTables.GetDouble(139))
            LastParamSetterC.Apply(shoeLast, DataTables.GetDouble(140))
            LastParamSetterD.Apply(shoeLast, DataTables.GetDouble(81))
            LastParamSetterE.Apply(shoeLast, DataTables.GetDouble(58))
            LastParamSetterF.Apply(shoeLast, DataTables.GetDouble(23))
            ChartBinder.SetText(Me.txtParamA, NumberFormatter.Format(LastParamReaderA.Read(shoeLast)))
            ChartBinder.SetText(Me.txtParamB, NumberFormatter.Format(LastParamReaderB.Read(shoeLast)))
            ChartBinder.SetText(Me.txtParamC, NumberFormatter.Format(LastParamReaderC.Read(shoeLast)))
            ChartBinder.SetText(Me.txtParamD, NumberFormatter.Format(LastParamReaderD.Read(shoeLast)))
        End If
    End Sub

    ''' <summary>
    ''' Pushes the three Bottom text boxes into the Bottom object in the order C, A, B. Each text is
    ''' converted to a double by ValueConverter2 before it is applied.
    ''' </summary>
    Private Sub RunExportSequence(sender As Object, e As EventArgs)
        Dim shoeBottom As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())

        BottomParamSetterC.Apply(shoeBottom, ValueConverter2.ToDouble(ControlValueReader.GetText(Me.txtBottomC)))
        BottomParamSetterA.Apply(shoeBottom, ValueConverter2.ToDouble(ControlValueReader.GetText(Me.txtBottomA)))
        BottomParamSetterB.Apply(shoeBottom, ValueConverter2.ToDouble(ControlValueReader.GetText(Me.txtBottomB)))

        ' The Bottom setters run before this call, so ExitHandler works on the active document
        ' after the new values are in place.
        ExitHandler.Run(ActiveDocumentProvider.GetActiveDoc())
        ' The second argument is the comparison of DataTables int entry 2 with zero, the same
        ' expression the enable handlers use.
        CommandPrompt2.Show(StringTable.Get(94214), DataTables.GetInt(2) <> 0)
    End Sub

    ''' <summary>
    ''' Same shape as the export handler, except that the model change is a single flag on the Last,
    ''' taken from int entry 0 compared with zero, and the prompt uses a different StringTable
    ''' entry.
    ''' </summary>
    Private Sub RunPreviewSequence(sender As Object, e As EventArgs)
        LastFlagSetter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        ExitHandler.Run(ActiveDocumentProvider.GetActiveDoc())
        CommandPrompt2.Show(StringTable.Get(94230), DataTables.GetInt(2) <> 0)
    End Sub

    ''' <summary>
    ''' When chkSettings is clear, the group and all five inner controls get the entry-0 comparison.
    ''' When it is set, the group gets the entry-2 comparison, and the inner controls match the
    ''' group only if the settings flag is set.
    ''' </summary>
    Private Sub RunSettingsSequence(sender As Object, e As EventArgs)
        Dim settingsOn As Boolean = CheckedStateHelper.IsChecked(Me.chkSettings)

        If settingsOn Then
            SingletonHolder475.SetEnabled(Me.grpSettings, DataTables.GetInt(2) <> 0)

            ' The flag is read again on each call, so toggling chkSettings picks up the settings
            ' object's current state. The options controls are not touched here; they keep their
            ' state until RunOptionsSequence runs.
            Dim flag As Boolean = FlagReader.IsSet(SingletonHolder457.GetSettings(SingletonHolder455.GetInstance()))
            If flag Then
                SingletonHolder475.SetEnabled(Me.txtSettingA, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.txtSettingB, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.txtSettingC, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.txtSettingD, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.chkOptions, DataTables.GetInt(2) <> 0)
            Else
                SingletonHolder475.SetEnabled(Me.txtSettingA, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.txtSettingB, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.txtSettingC, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.txtSettingD, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.chkOptions, DataTables.GetInt(0) <> 0)
            End If
        Else
            SingletonHolder475.SetEnabled(Me.grpSettings, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.txtSettingA, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.txtSettingB, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.txtSettingC, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.txtSettingD, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.chkOptions, DataTables.GetInt(0) <> 0)
        End If
    End Sub

    ''' <summary>
    ''' Sets the enabled state of the same 14 controls in every branch. With chkOptions set and the
    ''' flag set, all take the entry-2 comparison. With the flag clear, only grpOptions and
    ''' txtOptionA do, and the rest take entry 0.
    ''' </summary>
    Private Sub RunOptionsSequence(sender As Object, e As EventArgs)
        Dim optionsOn As Boolean = CheckedStateHelper.IsChecked(Me.chkOptions)

        If optionsOn Then
            Dim flag As Boolean = FlagReader.IsSet(SingletonHolder457.GetSettings(SingletonHolder455.GetInstance()))
            If flag Then
                SingletonHolder475.SetEnabled(Me.grpOptions, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.txtOptionA, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.lblOptionA, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.lblOptionB, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption1, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption2, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption3, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption4, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption5, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption6, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.chkOptionFlag, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.txtOptionC, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.txtOptionB, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.txtOptionD, DataTables.GetInt(2) <> 0)
            Else
                SingletonHolder475.SetEnabled(Me.grpOptions, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.txtOptionA, DataTables.GetInt(2) <> 0)
                SingletonHolder475.SetEnabled(Me.lblOptionA, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.lblOptionB, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption1, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption2, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption3, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption4, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption5, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.ctlOption6, DataTables.GetInt(0) <> 0)
                ' This is the only branch that also sets chkOptionFlag's checked state, and it
                ' does so before its enabled state. Every other branch leaves that checked state
                ' as it was.
                CheckedSetter.SetChecked(Me.chkOptionFlag, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.chkOptionFlag, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.txtOptionC, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.txtOptionB, DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(Me.txtOptionD, DataTables.GetInt(0) <> 0)
            End If
        Else
            ' With chkOptions clear, each control gets the entry-0 comparison. ctlOption3 is set
            ' before ctlOption2 here, but each control still ends with the same value.
            SingletonHolder475.SetEnabled(Me.grpOptions, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.txtOptionA, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.lblOptionA, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.lblOptionB, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.ctlOption1, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.ctlOption3, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.ctlOption2, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.ctlOption4, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.ctlOption5, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.ctlOption6, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.chkOptionFlag, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.txtOptionC, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.txtOptionB, DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(Me.txtOptionD, DataTables.GetInt(0) <> 0)
        End If
    End Sub
End Class
