' Form event handlers that keep the current Insert and Last objects and the form's controls in
' step, both reached through SingletonHolder455.GetInstance() on every call. The load, refresh and
' layout handlers set IsCustom from the custom-size radio button. While CheckUseModel is checked,
' they also copy insert measurements into text boxes and set control Enabled states from
' DataTables flags. The three handlers touch different sets of controls, so a control one of them
' sets may be left as it was by another. The apply handler writes form values into Last and the
' settings object, then calls ExitHandler.Run on the active document and CommandPrompt2.RunScript.
Partial Class PrintPrepForm
    Inherits Form

    ''' <summary>
    ''' The custom-size branch takes every flag from DataTables.GetInt(2) &lt;&gt; 0 and the other
    ''' branch from GetInt(0) &lt;&gt; 0, so control states depend on those table entries and not on
    ''' literals here.
    ''' </summary>
    Private Sub OnPrintSetupLoad(sender As Object, e As EventArgs)
        Dim currentInsert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
        If RadioCustomSize.Checked Then
            ' IsCustom is written before the CheckUseModel test, so it changes even when no
            ' control is updated.
            currentInsert.IsCustom = DataTables.GetInt(2) <> 0
            If CheckUseModel.Checked Then
                TextSize.Enabled = DataTables.GetInt(2) <> 0
                ButtonSizeUp.Enabled = DataTables.GetInt(2) <> 0
                ButtonSizeReset.Enabled = DataTables.GetInt(2) <> 0
                ButtonSizeDown.Enabled = DataTables.GetInt(2) <> 0
                ' Size is Length times the ratio of table entries 32 and 31, rounded to GetInt(0)
                ' decimal places with Math.Round's default to-even midpoint rule. For example, a
                ' scaled value of 10.25 at one digit shows 10.2, not 10.3. A zero in entry 31
                ' gives Infinity or NaN instead of an exception. A digit count outside 0–15 makes
                ' Math.Round throw.
                TextSize.Text = CStr(Math.Round(currentInsert.Length * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(0)))
                ' Detail boxes, edit buttons and the lock check box are touched only when details
                ' are shown. Otherwise they keep their earlier text and state.
                If CheckShowDetails.Checked Then
                    TextWidth.Text = CStr(currentInsert.Width)
                    TextHeelHeight.Text = CStr(currentInsert.HeelHeight)
                    TextThickness.Text = CStr(currentInsert.Thickness)
                    TextToeSpring.Text = CStr(currentInsert.ToeSpring)
                    TextArchHeight.Text = CStr(currentInsert.ArchHeight)
                    TextHeelCup.Text = CStr(currentInsert.HeelCup)
                    TextMargin.Text = CStr(currentInsert.Margin)
                    ButtonEditWidth.Enabled = DataTables.GetInt(2) <> 0
                    ButtonEditHeelHeight.Enabled = DataTables.GetInt(2) <> 0
                    ButtonEditThickness.Enabled = DataTables.GetInt(2) <> 0
                    ButtonEditToeSpring.Enabled = DataTables.GetInt(2) <> 0
                    ButtonEditArchHeight.Enabled = DataTables.GetInt(2) <> 0
                    ButtonEditHeelCup.Enabled = DataTables.GetInt(2) <> 0
                    CheckLockValues.Enabled = DataTables.GetInt(2) <> 0
                    ' Both Enabled and Checked get the same flag. Changing Checked raises
                    ' CheckedChanged on CheckLockValues if the value differs.
                    CheckLockValues.Checked = DataTables.GetInt(2) <> 0
                End If
            End If
        Else
            ' Only four measurements are copied in this branch. The margin, heel cup and toe
            ' spring boxes get a new Enabled state but keep their old text.
            currentInsert.IsCustom = DataTables.GetInt(0) <> 0
            If CheckUseModel.Checked Then
                TextWidth.Text = CStr(currentInsert.Width)
                TextThickness.Text = CStr(currentInsert.Thickness)
                TextArchHeight.Text = CStr(currentInsert.ArchHeight)
                TextHeelHeight.Text = CStr(currentInsert.HeelHeight)
                ButtonSizeDown.Enabled = DataTables.GetInt(0) <> 0
                TextMargin.Enabled = DataTables.GetInt(0) <> 0
                TextSize.Enabled = DataTables.GetInt(0) <> 0
                TextHeelCup.Enabled = DataTables.GetInt(0) <> 0
                ButtonSizeUp.Enabled = DataTables.GetInt(0) <> 0
                ButtonSizeReset.Enabled = DataTables.GetInt(0) <> 0
                CheckLockValues.Enabled = DataTables.GetInt(0) <> 0
                ButtonEditHeelCup.Enabled = DataTables.GetInt(0) <> 0
                ButtonEditHeelHeight.Enabled = DataTables.GetInt(0) <> 0
                ButtonEditArchHeight.Enabled = DataTables.GetInt(0) <> 0
                ButtonEditThickness.Enabled = DataTables.GetInt(0) <> 0
                TextToeSpring.Enabled = DataTables.GetInt(0) <> 0
                ButtonEditToeSpring.Enabled = DataTables.GetInt(0) <> 0
                ButtonEditWidth.Enabled = DataTables.GetInt(0) <> 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' In the custom branch this rewrites every measurement box and the size regardless of
    ''' CheckShowDetails. It leaves the edit buttons and the lock check box as they were.
    ''' </summary>
    Private Sub OnPrintSetupRefresh(sender As Object, e As EventArgs)
        Dim currentInsert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
        If RadioCustomSize.Checked Then
            currentInsert.IsCustom = DataTables.GetInt(2) <> 0
            If CheckUseModel.Checked Then
                TextWidth.Text = CStr(currentInsert.Width)
                ButtonSizeReset.Enabled = DataTables.GetInt(2) <> 0
                ButtonSizeDown.Enabled = DataTables.GetInt(2) <> 0
                ButtonSizeUp.Enabled = DataTables.GetInt(2) <> 0
                TextHeelHeight.Text = CStr(currentInsert.HeelHeight)
                TextSize.Enabled = DataTables.GetInt(2) <> 0
                TextMargin.Text = CStr(currentInsert.Margin)
                TextThickness.Text = CStr(currentInsert.Thickness)
                TextHeelCup.Text = CStr(currentInsert.HeelCup)
                TextToeSpring.Text = CStr(currentInsert.ToeSpring)
                ' Uses the same scaling and rounding as the load handler, so both show the same
                ' size for the same Length.
                TextSize.Text = CStr(Math.Round(currentInsert.Length * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(0)))
                TextArchHeight.Text = CStr(currentInsert.ArchHeight)
            End If
        Else
            ' The non-custom branch refreshes only the width and arch height text. The other boxes
            ' change only their Enabled state.
            currentInsert.IsCustom = DataTables.GetInt(0) <> 0
            If CheckUseModel.Checked Then
                TextWidth.Text = CStr(currentInsert.Width)
                ButtonSizeDown.Enabled = DataTables.GetInt(0) <> 0
                TextArchHeight.Text = CStr(currentInsert.ArchHeight)
                TextHeelHeight.Enabled = DataTables.GetInt(0) <> 0
                TextHeelCup.Enabled = DataTables.GetInt(0) <> 0
                TextSize.Enabled = DataTables.GetInt(0) <> 0
                ButtonSizeReset.Enabled = DataTables.GetInt(0) <> 0
                TextToeSpring.Enabled = DataTables.GetInt(0) <> 0
                ButtonSizeUp.Enabled = DataTables.GetInt(0) <> 0
                TextThickness.Enabled = DataTables.GetInt(0) <> 0
                TextMargin.Enabled = DataTables.GetInt(0) <> 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the load handler, the custom branch here also sets Enabled on the thickness and heel
    ''' height boxes. It ignores CheckShowDetails.
    ''' </summary>
    Private Sub OnPageLayoutChanged(sender As Object, e As EventArgs)
        Dim currentInsert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
        If RadioCustomSize.Checked Then
            currentInsert.IsCustom = DataTables.GetInt(2) <> 0
            If CheckUseModel.Checked Then
                TextWidth.Text = CStr(currentInsert.Width)
                TextSize.Enabled = DataTables.GetInt(2) <> 0
                TextHeelHeight.Text = CStr(currentInsert.HeelHeight)
                TextArchHeight.Text = CStr(currentInsert.ArchHeight)
                ButtonSizeUp.Enabled = DataTables.GetInt(2) <> 0
                TextThickness.Text = CStr(currentInsert.Thickness)
                TextThickness.Enabled = DataTables.GetInt(2) <> 0
                TextHeelHeight.Enabled = DataTables.GetInt(2) <> 0
                TextToeSpring.Text = CStr(currentInsert.ToeSpring)
                TextHeelCup.Text = CStr(currentInsert.HeelCup)
                ButtonSizeDown.Enabled = DataTables.GetInt(2) <> 0
                ButtonSizeReset.Enabled = DataTables.GetInt(2) <> 0
                TextSize.Text = CStr(Math.Round(currentInsert.Length * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(0)))
                TextMargin.Text = CStr(currentInsert.Margin)
            End If
        Else
            ' The thickness and heel height boxes are neither refilled nor re-enabled in this
            ' branch. They keep whatever the last handler left.
            currentInsert.IsCustom = DataTables.GetInt(0) <> 0
            If CheckUseModel.Checked Then
                TextWidth.Text = CStr(currentInsert.Width)
                ButtonSizeUp.Enabled = DataTables.GetInt(0) <> 0
                ButtonSizeReset.Enabled = DataTables.GetInt(0) <> 0
                ButtonSizeDown.Enabled = DataTables.GetInt(0) <> 0
                TextMargin.Enabled = DataTables.GetInt(0) <> 0
                TextToeSpring.Enabled = DataTables.GetInt(0) <> 0
                TextHeelCup.Enabled = DataTables.GetInt(0) <> 0
                TextArchHeight.Text = CStr(currentInsert.ArchHeight)
                TextSize.Enabled = DataTables.GetInt(0) <> 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes go straight into the shared Last and settings objects in statement order. If a parse
    ''' throws partway through, the fields set before it stay changed, and the run and script calls
    ''' at the end never happen.
    ''' </summary>
    Private Sub OnPrintSettingsApply(sender As Object, e As EventArgs)
        Dim currentLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
        currentLast.PatientName = TextPatientName.Text
        ' CInt throws InvalidCastException on blank or non-numeric text. It rounds fractional text
        ' to even, so "2.5" becomes 2. PatientName is already written by then.
        currentLast.Quantity = CInt(TextQuantity.Text)
        ' The ElseIf chain lets the first checked radio win. If none is checked, TopCover keeps
        ' its previous value.
        Dim firstTopCover As Boolean = RadioTopCover1.Checked
        If firstTopCover Then
            currentLast.TopCover = ""
        ElseIf RadioTopCover2.Checked Then
            currentLast.TopCover = ""
        ElseIf RadioTopCover3.Checked Then
            currentLast.TopCover = ""
        ElseIf RadioTopCover4.Checked Then
            currentLast.TopCover = ""
        ElseIf RadioTopCover5.Checked Then
            currentLast.TopCover = ""
        End If
        ' Follows the same first-checked rule as the top cover. With no base radio checked,
        ' BaseCover is left unchanged.
        If RadioBaseCover1.Checked Then
            currentLast.BaseCover = ""
        ElseIf RadioBaseCover2.Checked Then
            currentLast.BaseCover = ""
        ElseIf RadioBaseCover3.Checked Then
            currentLast.BaseCover = ""
        ElseIf RadioBaseCover4.Checked Then
            currentLast.BaseCover = ""
        ElseIf RadioBaseCover5.Checked Then
            currentLast.BaseCover = ""
        End If
        ' Each check box maps to a flag from GetInt(2) when set and from GetInt(0) when clear.
        ' Both outcomes come from the table.
        If RadioSymmetric.Checked Then
            currentLast.Symmetric = DataTables.GetInt(2) <> 0
        Else
            currentLast.Symmetric = DataTables.GetInt(0) <> 0
        End If
        If CheckHeelPad.Checked Then
            currentLast.HeelPad = DataTables.GetInt(2) <> 0
        Else
            currentLast.HeelPad = DataTables.GetInt(0) <> 0
        End If
        ' The settings object is looked up again for each assignment, always through the same
        ' SingletonHolder455 instance.
        If CheckUseOffset.Checked Then
            SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()).UseOffset = DataTables.GetInt(2) <> 0
        Else
            SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()).UseOffset = DataTables.GetInt(0) <> 0
        End If
        If CheckCustomOffset.Checked Then
            ' CDbl parses with the current culture, so the decimal separator the user types must
            ' match it. Blank text throws after the earlier Last fields are already written.
            SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()).OffsetValue = CDbl(TextOffset.Text)
        Else
            ' Without a custom offset, OffsetValue comes from table entry 13 and TextOffset is
            ' ignored.
            SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()).OffsetValue = DataTables.GetDouble(13)
        End If
        If CheckEngrave.Checked Then
            currentLast.Engrave = DataTables.GetInt(2) <> 0
        Else
            currentLast.Engrave = DataTables.GetInt(0) <> 0
        End If
        If CheckPreview.Checked Then
            currentLast.Preview = DataTables.GetInt(2) <> 0
        Else
            currentLast.Preview = DataTables.GetInt(0) <> 0
        End If
        ' This runs only after every field above is set, so ExitHandler sees the updated Last and
        ' settings. The script call then follows with the GetInt(2)-derived flag.
        ExitHandler.Run(ActiveDocumentProvider.GetActiveDocument())
        CommandPrompt2.RunScript("", DataTables.GetInt(2) <> 0)
    End Sub

End Class
