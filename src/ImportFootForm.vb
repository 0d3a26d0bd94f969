' Collects foot-import options from the form's controls, stores them in the plug-in's shared
' DocumentSettings and current Foot, then loads a foot into the active document and shows its
' measurements. The checkbox handlers write their toggle into the settings as soon as it changes
' and enable or disable the matching text boxes. OkButton_Click and WidthButton_Click each run the
' same sequence: validate, re-read every control into settings, check the file ending, clear the
' document, import and load the file, make the foot, curve and point layers visible, fill the
' panel labels and open a FootMeasurementForm. MeasurementsButton_Click reads no file and adds a
' sphere mesh instead. Every handler reaches shared state through BrariRexPlugIn.Instance, so a
' later command sees whatever values were written here last.
Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports System.Windows.Forms

''' <summary>
''' Each handler looks up BrariRexPlugIn.Instance when its event fires rather than keeping a
''' reference, so the form works on the settings and foot the plug-in holds at that moment.
''' </summary>
Public Class ImportFootForm

    ''' <summary>
    ''' Writes UseScale as soon as the box is toggled. OkButton_Click later overwrites it from both
    ''' the box and its text, so a ticked box with an empty ScaleTextBox ends as False after OK.
    ''' </summary>
    Private Sub ScaleCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaleCheckBox.CheckedChanged

        Dim mySettings As DocumentSettings = BrariRexPlugIn.Instance.DocumentSettings

        If ScaleCheckBox.Checked = True Then
            mySettings.UseScale = True
            ScaleTextBox.Enabled = True
        Else
            mySettings.UseScale = False
            ScaleTextBox.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' UseCustomLength is also written by WidthButton_Click from LengthCheckBox, so both import
    ''' paths share one setting and whichever runs last decides its value.
    ''' </summary>
    Private Sub GeneralOptionCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeneralOptionCheckBox.CheckedChanged

        Dim mySettings As DocumentSettings = BrariRexPlugIn.Instance.DocumentSettings

        If GeneralOptionCheckBox.Checked = True Then
            mySettings.UseCustomLength = True
            GeneralOptionTextBox.Enabled = True
        Else
            mySettings.UseCustomLength = False
            GeneralOptionTextBox.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' GeneralMode holds one of two NumericConstants values rather than a Boolean. OkButton_Click
    ''' writes the same pair, so the checked and unchecked constants must stay identical in both
    ''' places.
    ''' </summary>
    Private Sub GeneralCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeneralCheckBox.CheckedChanged

        Dim mySettings As DocumentSettings = BrariRexPlugIn.Instance.DocumentSettings

        If GeneralCheckBox.Checked = True Then
            mySettings.GeneralMode = NumericConstants.GetDouble(27)
            GeneralTextBox.Enabled = True
        Else
            mySettings.GeneralMode = NumericConstants.GetDouble(13)
            GeneralTextBox.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Has no text box to enable. OkButton_Click writes IncludeFoot again from the box's current
    ''' state.
    ''' </summary>
    Private Sub FootCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FootCheckBox.CheckedChanged

        Dim mySettings As DocumentSettings = BrariRexPlugIn.Instance.DocumentSettings

        If FootCheckBox.Checked = True Then
            mySettings.IncludeFoot = True
        Else
            mySettings.IncludeFoot = False
        End If
    End Sub

    ''' <summary>
    ''' One checkbox gates all four adjustment boxes. Its unchecked constant is the same one
    ''' GeneralMode uses when off.
    ''' </summary>
    Private Sub HeaderCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderCheckBox.CheckedChanged

        Dim mySettings As DocumentSettings = BrariRexPlugIn.Instance.DocumentSettings

        If HeaderCheckBox.Checked = True Then
            mySettings.HeaderMode = NumericConstants.GetDouble(21)
            HeaderTextBox.Enabled = True
            NameTextBox.Enabled = True
            CodeTextBox.Enabled = True
            NoteTextBox.Enabled = True
        Else
            mySettings.HeaderMode = NumericConstants.GetDouble(13)
            HeaderTextBox.Enabled = False
            NameTextBox.Enabled = False
            CodeTextBox.Enabled = False
            NoteTextBox.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The text changes only when the dialog returns OK, so cancelling keeps the previous path. The
    ''' dialog sets no filter; file endings are checked later by OkButton_Click and
    ''' WidthButton_Click, which both read this box.
    ''' </summary>
    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click

        Dim openDialog As OpenFileDialog = New OpenFileDialog()
        Dim dialogAnswer As DialogResult = openDialog.ShowDialog()

        If dialogAnswer = DialogResult.OK Then
            OffsetTextBox.Text = openDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Order matters. The validation exits come before anything is stored. After that, settings are
    ''' written, Status is set and the document is cleared before the file is read, so a failed
    ''' import leaves the new settings in place and does not restore the document. The layers,
    ''' labels and measurement form are reached only after a successful load.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Dim myFoot As Foot = BrariRexPlugIn.Instance.CurrentFoot
        Dim mySettings As DocumentSettings = BrariRexPlugIn.Instance.DocumentSettings

        ' Only an exactly empty path is refused; a path of spaces passes to the checks below.
        If OffsetTextBox.Text = "" Then
            MsgBox(StringTable.GetString(63732), MsgBoxStyle.OkOnly, StringTable.GetString(63699))
            Exit Sub
        End If

        ' StrComp with CompareMethod.Binary compares by character code, so this refuses any path
        ' that sorts after the table string. A path equal to it, or sorting before it, passes.
        If StrComp(OffsetTextBox.Text, StringTable.GetString(63586), CompareMethod.Binary) > 0 Then
            MsgBox(StringTable.GetString(62308), MsgBoxStyle.OkOnly, StringTable.GetString(63699))
            Exit Sub
        End If

        ' A number box that is used and holds non-numeric text is refused before anything is stored.
        If (ScaleCheckBox.Checked = True And ScaleTextBox.Text <> "" And Not IsNumeric(ScaleTextBox.Text)) Or (GeneralOptionCheckBox.Checked = True And GeneralOptionTextBox.Text <> "" And Not IsNumeric(GeneralOptionTextBox.Text)) Or
            (GeneralCheckBox.Checked = True And GeneralTextBox.Text <> "" And Not IsNumeric(GeneralTextBox.Text)) Or
            (HeaderCheckBox.Checked = True And ((HeaderTextBox.Text <> "" And Not IsNumeric(HeaderTextBox.Text)) Or (NameTextBox.Text <> "" And Not IsNumeric(NameTextBox.Text)) Or (CodeTextBox.Text <> "" And Not IsNumeric(CodeTextBox.Text)) Or (NoteTextBox.Text <> "" And Not IsNumeric(NoteTextBox.Text)))) Then
            ' Empty boxes pass this check. The steps below do not store them, so the earlier value
            ' of the matching setting or adjustment stays.
            MsgBox("Please enter a number.", MsgBoxStyle.OkOnly, StringTable.GetString(63699))
            Exit Sub
        End If

        ' The path is stored before its ending is checked, so an unsupported file still replaces
        ' FootFilePath.
        mySettings.FootFilePath = OffsetTextBox.Text
        ' Units live on the Foot object, not in DocumentSettings.
        If UnitImperialRadio.Checked = True Then
            myFoot.UseImperialUnits = True
        Else
            myFoot.UseImperialUnits = False
        End If
        ' Each detail radio sets its own flag, and neither step reads the other radio.
        If DetailsRadioTwo.Checked = True Then
            mySettings.UseSecondDetail = True
        Else
            mySettings.UseSecondDetail = False
        End If
        If DetailsRadioOne.Checked = True Then
            mySettings.UseFirstDetail = True
        Else
            mySettings.UseFirstDetail = False
        End If
        ' Repeats the write from FootCheckBox_CheckedChanged. CheckedChanged fires only when the
        ' state changes, so a box left at its initial state would otherwise never reach the
        ' settings.
        If FootCheckBox.Checked = True Then
            mySettings.IncludeFoot = True
        Else
            mySettings.IncludeFoot = False
        End If
        If ThicknessCheckBox.Checked = True Then
            mySettings.UseThickness = True
        Else
            mySettings.UseThickness = False
        End If
        If WidthCheckBox.Checked = True Then
            mySettings.UseWidth = True
        Else
            mySettings.UseWidth = False
        End If
        ' CInt rounds to even (non-numeric text was refused above); "2.5" gives 2
        ' and "3.5" gives 4.
        If ScaleCheckBox.Checked = True And ScaleTextBox.Text <> "" Then
            mySettings.UseScale = True
            ' A number beyond the Integer range passes IsNumeric but makes CInt throw
            ' OverflowException, which nothing in this handler catches.
            mySettings.ScaleValue = CInt(ScaleTextBox.Text)
        Else
            mySettings.UseScale = False
        End If
        If GeneralOptionCheckBox.Checked = True And GeneralOptionTextBox.Text <> "" Then
            mySettings.UseCustomLength = True
            ' CDbl parses with the current culture, so the decimal separator follows the user's
            ' regional settings; non-numeric text was refused above.
            mySettings.CustomLength = CDbl(GeneralOptionTextBox.Text)
        Else
            mySettings.UseCustomLength = False
        End If
        ' GeneralMode takes the "on" constant only when the box is ticked and its text is not
        ' empty. A ticked box with empty text ends with the "off" constant, even though
        ' GeneralCheckBox_CheckedChanged stored "on" when it was ticked.
        If GeneralCheckBox.Checked = True And GeneralTextBox.Text <> "" Then
            mySettings.GeneralMode = NumericConstants.GetDouble(27)
            mySettings.GeneralValue = CDbl(GeneralTextBox.Text)
        Else
            mySettings.GeneralMode = NumericConstants.GetDouble(13)
        End If
        ' HeaderMode is turned on even when all four boxes are empty. Each non-empty box replaces
        ' only its own Foot adjustment; the others keep their earlier values, such as the ones
        ' MeasurementsButton_Click sets.
        If HeaderCheckBox.Checked = True Then
            mySettings.HeaderMode = NumericConstants.GetDouble(21)
            If HeaderTextBox.Text <> "" Then myFoot.HeaderAdjustment = CDbl(HeaderTextBox.Text)
            If NameTextBox.Text <> "" Then myFoot.NameAdjustment = CDbl(NameTextBox.Text)
            If CodeTextBox.Text <> "" Then myFoot.CodeAdjustment = CDbl(CodeTextBox.Text)
            If NoteTextBox.Text <> "" Then myFoot.NoteAdjustment = CDbl(NoteTextBox.Text)
        Else
            mySettings.HeaderMode = NumericConstants.GetDouble(13)
        End If

        ' Marked current before the file ending is checked or the file is read.
        BrariRexPlugIn.Instance.DocumentSettings.Status = SettingsStatus.Current

        Dim myPanel As BrariRexPanel
        Dim newMeasurementForm As FootMeasurementForm

        ' String.EndsWith with no comparison argument is case-sensitive and culture-aware, so an
        ' ending that differs only in letter case falls to the unsupported-file message below.
        If mySettings.FootFilePath.EndsWith(StringTable.GetString(62068)) Or mySettings.FootFilePath.EndsWith(StringTable.GetString(62025)) Or mySettings.FootFilePath.EndsWith(StringTable.GetString(35501)) Or mySettings.FootFilePath.EndsWith(StringTable.GetString(35469)) Then
            ' One history entry is added for each attempt, before the import is known to succeed.
            BrariRexPlugIn.Instance.DocumentSettings.History.Add(StringTable.GetString(35550))
            ' If the mode equals the first table string, it becomes the second; any other mode,
            ' including an empty one, becomes the third. The replace prompt below depends on the
            ' result.
            If BrariRexPlugIn.Instance.DocumentSettings.ImportMode = StringTable.GetString(35362) Then
                BrariRexPlugIn.Instance.DocumentSettings.ImportMode = StringTable.GetString(35333)
            Else
                BrariRexPlugIn.Instance.DocumentSettings.ImportMode = StringTable.GetString(35357)
            End If
            ' Clearing runs on RhinoDoc.ActiveDoc, while the import and load use
            ' BrariRexPlugIn.Instance.Doc. Both run before the file is known to be readable.
            ClearDocument(RhinoDoc.ActiveDoc)
            If Not BrariRexPlugIn.Instance.CurrentFoot.ImportFile(BrariRexPlugIn.Instance.Doc, mySettings.FootFilePath) Then
                MsgBox(StringTable.GetString(35344), MsgBoxStyle.OkOnly, StringTable.GetString(63699))
                Exit Sub
            End If
            ' The foot is aligned only when none is already in the session. replaceFoot stays
            ' False unless the prompt below sets it.
            Dim alignFoot As Boolean = True
            If BrariRexPlugIn.Instance.DocumentSettings.IsFootInSession Then alignFoot = False
            Dim replaceFoot As Boolean = False
            If BrariRexPlugIn.Instance.DocumentSettings.ImportMode = StringTable.GetString(35362) Or BrariRexPlugIn.Instance.DocumentSettings.ImportMode = StringTable.GetString(35333) Then
                ' The button set and the expected answer code both come from NumericConstants.
                ' Only that one answer code sets replaceFoot; any other answer leaves it False.
                Dim myAnswer As MsgBoxResult = MsgBox(StringTable.GetString(35453), CType(NumericConstants.GetInt(5), MsgBoxStyle), StringTable.GetString(63699))
                If CInt(myAnswer) = NumericConstants.GetInt(7) Then replaceFoot = True
            End If
            ' LoadIntoDocument receives both flags chosen above; on failure the handler stops
            ' before the loaded flag and the layers are set.
            If Not BrariRexPlugIn.Instance.CurrentFoot.LoadIntoDocument(BrariRexPlugIn.Instance.Doc, alignFoot, replaceFoot) Then
                MsgBox(StringTable.GetString(35244), MsgBoxStyle.OkOnly, StringTable.GetString(63699))
                Exit Sub
            End If
        Else
            ' Reached for any other file ending. FootFilePath and the other settings are already
            ' written by this point.
            MsgBox(StringTable.GetString(35214), MsgBoxStyle.OkOnly, StringTable.GetString(63699))
            Exit Sub
        End If

        ' Runs only after a successful load. This handler only clears IsBusy; it never sets it.
        BrariRexPlugIn.Instance.DocumentSettings.IsFootLoaded = True
        BrariRexPlugIn.Instance.IsBusy = False
        ' Each visibility change is followed by CommitChanges so the edit is written back to the
        ' document's layer table.
        BrariRexPlugIn.Instance.DocumentSettings.FootLayer.IsVisible = True
        BrariRexPlugIn.Instance.DocumentSettings.FootLayer.CommitChanges()
        BrariRexPlugIn.Instance.DocumentSettings.CurveLayer.IsVisible = True
        BrariRexPlugIn.Instance.DocumentSettings.CurveLayer.CommitChanges()
        BrariRexPlugIn.Instance.DocumentSettings.PointLayer.IsVisible = True
        BrariRexPlugIn.Instance.DocumentSettings.PointLayer.CommitChanges()

        ' Math.Round with two digits uses banker's rounding, so 1.125 shows as "1.12". CStr
        ' formats with the current culture's decimal separator.
        myPanel = BrariRexPlugIn.Instance.m_UserControl
        myPanel.Measurement1Label.Text = CStr(Math.Round(myFoot.Length, 2))
        myPanel.Measurement19Label.Text = CStr(Math.Round(myFoot.Width, 2))
        myPanel.Measurement2Label.Text = CStr(Math.Round(myFoot.BallGirth, 2))
        myPanel.Measurement20Label.Text = CStr(Math.Round(myFoot.HeelWidth, 2))
        myPanel.Measurement13Label.Text = CStr(Math.Round(myFoot.InstepGirth, 2))
        myPanel.Measurement14Label.Text = CStr(Math.Round(myFoot.ForeFootInversion, 2))
        myPanel.Measurement6Label.Text = CStr(Math.Round(myFoot.ArchLength, 2))
        myPanel.Measurement7Label.Text = CStr(Math.Round(myFoot.ToeSpring, 2))
        myPanel.Measurement8Label.Text = CStr(Math.Round(myFoot.AnkleGirth, 2))
        myPanel.Measurement9Label.Text = CStr(Math.Round(myFoot.LongHeelGirth, 2))
        myPanel.Measurement12Label.Text = CStr(Math.Round(myFoot.ShortHeelGirth, 2))
        myPanel.Measurement11Label.Text = CStr(Math.Round(myFoot.AverageMalleolusHeight, 2))

        ' The zoom runs after the layers are made visible, so the view frames the newly loaded
        ' geometry before the redraw.
        BrariRexPlugIn.Instance.Doc.Views.ActiveView.ActiveViewport.ZoomExtents()
        BrariRexPlugIn.Instance.Doc.Views.Redraw()

        'Measurements

        newMeasurementForm = New FootMeasurementForm()
        newMeasurementForm.Measurement1Label.Text = CStr(Math.Round(myFoot.Length, 2))
        newMeasurementForm.Measurement2Label.Text = CStr(Math.Round(myFoot.BallGirth, 2))
        newMeasurementForm.Measurement3Label.Text = CStr(Math.Round(myFoot.BallWidth, 2))
        newMeasurementForm.Measurement4Label.Text = CStr(Math.Round(myFoot.BallWidthPerp, 2))
        ' BallLineRatio is multiplied by a constant factor before rounding, unlike the plain
        ' values around it.
        newMeasurementForm.Measurement5Label.Text = CStr(Math.Round(myFoot.BallLineRatio * NumericConstants.GetDouble(120), 2))
        newMeasurementForm.Measurement6Label.Text = CStr(Math.Round(myFoot.ArchLength, 2))
        newMeasurementForm.Measurement9Label.Text = CStr(Math.Round(myFoot.LongHeelGirth, 2))
        newMeasurementForm.Measurement10Label.Text = CStr(Math.Round(myFoot.ArchWidth, 2))
        newMeasurementForm.Measurement8Label.Text = CStr(Math.Round(myFoot.AnkleGirth, 2))
        newMeasurementForm.Measurement7Label.Text = CStr(Math.Round(myFoot.ToeSpring, 2))
        newMeasurementForm.Measurement12Label.Text = CStr(Math.Round(myFoot.ShortHeelGirth, 2))
        newMeasurementForm.Measurement11Label.Text = CStr(Math.Round(myFoot.AverageMalleolusHeight, 2))
        newMeasurementForm.Measurement13Label.Text = CStr(Math.Round(myFoot.InstepGirth, 2))
        newMeasurementForm.Measurement2Label.Text = CStr(Math.Round(myFoot.BallGirth, 2))
        newMeasurementForm.Measurement14Label.Text = CStr(Math.Round(myFoot.ForeFootInversion, 2))
        newMeasurementForm.Measurement15Label.Text = CStr(Math.Round(myFoot.RearFootInversion, 2))
        newMeasurementForm.Measurement16Label.Text = CStr(Math.Round(myFoot.HeelAxisAngle, 2))
        newMeasurementForm.Measurement17Label.Text = CStr(Math.Round(myFoot.BallLineAngle, 2))
        newMeasurementForm.Measurement20Label.Text = CStr(Math.Round(myFoot.HeelWidth, 2))
        ' WaistGirth is multiplied by one constant and divided by another before rounding to two
        ' places.
        newMeasurementForm.Measurement18Label.Text = CStr(Math.Round(myFoot.WaistGirth * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), 2))
        ' Math.Round with no digit count rounds to a whole number, so 95.6 shows as "96", while
        ' the panel's Width label keeps two decimals.
        newMeasurementForm.Measurement19Label.Text = CStr(Math.Round(myFoot.Width))

        ' ArchType is compared with each constant by exact Double equality. A value that matches
        ' none of them falls to Category3, the same radio as the third constant.
        If BrariRexPlugIn.Instance.CurrentFoot.ArchType = NumericConstants.GetDouble(13) Then
            newMeasurementForm.Category1Radio.Checked = True
        ElseIf BrariRexPlugIn.Instance.CurrentFoot.ArchType = NumericConstants.GetDouble(21) Then
            newMeasurementForm.Category2Radio.Checked = True
        ElseIf BrariRexPlugIn.Instance.CurrentFoot.ArchType = NumericConstants.GetDouble(1) Then
            newMeasurementForm.Category3Radio.Checked = True
        ElseIf BrariRexPlugIn.Instance.CurrentFoot.ArchType = NumericConstants.GetDouble(58) Then
            newMeasurementForm.Category4Radio.Checked = True
        Else
            newMeasurementForm.Category3Radio.Checked = True
        End If

        ' Show is modeless and owned by the main window, so the handler returns at once while the
        ' measurement form stays open. This import form is not closed here.
        newMeasurementForm.Show(RhinoApp.MainWindow())

    End Sub

    ''' <summary>
    ''' Parallel path for scan files. It validates only the length and height boxes, writes a
    ''' different set of flags, accepts five endings, and loads through ImportScanFile and
    ''' LoadScanIntoDocument without the align or replace choice.
    ''' </summary>
    Private Sub WidthButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WidthButton.Click

        Dim myFoot As Foot = BrariRexPlugIn.Instance.CurrentFoot
        Dim mySettings As DocumentSettings = BrariRexPlugIn.Instance.DocumentSettings

        If OffsetTextBox.Text = "" Then
            MsgBox(StringTable.GetString(34256), MsgBoxStyle.OkOnly, StringTable.GetString(34111))
            Exit Sub
        End If

        ' Empty boxes pass, and the steps below then turn the matching Use flag off.
        If (LengthCheckBox.Checked = True And LengthTextBox.Text <> "" And Not IsNumeric(LengthTextBox.Text)) Or (HeightCheckBox.Checked = True And HeightTextBox.Text <> "" And Not IsNumeric(HeightTextBox.Text)) Then
            MsgBox("Please enter a number.", MsgBoxStyle.OkOnly, StringTable.GetString(34111))
            Exit Sub
        End If

        ' As in OkButton_Click, the path is stored before its ending is checked.
        mySettings.FootFilePath = OffsetTextBox.Text
        If UnitImperialRadio.Checked = True Then
            myFoot.UseImperialUnits = True
        Else
            myFoot.UseImperialUnits = False
        End If
        If AnglesCheckBox.Checked = True Then
            mySettings.UseAngles = True
        Else
            mySettings.UseAngles = False
        End If
        If SoleCheckBox.Checked = True Then
            mySettings.UseSole = True
        Else
            mySettings.UseSole = False
        End If
        If ArchCheckBox.Checked = True Then
            mySettings.UseArch = True
        Else
            mySettings.UseArch = False
        End If
        ' Feeds the same UseCustomLength and CustomLength fields that GeneralOptionTextBox feeds
        ' in OkButton_Click.
        If LengthCheckBox.Checked = True And LengthTextBox.Text <> "" Then
            mySettings.UseCustomLength = True
            mySettings.CustomLength = CDbl(LengthTextBox.Text)
        Else
            mySettings.UseCustomLength = False
        End If
        If HeightCheckBox.Checked = True And HeightTextBox.Text <> "" Then
            mySettings.UseCustomHeight = True
            mySettings.CustomHeight = CDbl(HeightTextBox.Text)
        Else
            mySettings.UseCustomHeight = False
        End If

        ' Set before the ending check and the file read, so it stays Current even if both fail.
        BrariRexPlugIn.Instance.DocumentSettings.Status = SettingsStatus.Current

        ' Same culture-aware, case-sensitive EndsWith test as in OkButton_Click, over five table
        ' endings.
        If mySettings.FootFilePath.EndsWith(StringTable.GetString(34078)) Or mySettings.FootFilePath.EndsWith(StringTable.GetString(34067)) Or mySettings.FootFilePath.EndsWith(StringTable.GetString(34157)) Or mySettings.FootFilePath.EndsWith(StringTable.GetString(34150)) Or mySettings.FootFilePath.EndsWith(StringTable.GetString(34131)) Then
            BrariRexPlugIn.Instance.DocumentSettings.History.Add(StringTable.GetString(33959))
            ' Same three-way mode update as in OkButton_Click, with its own table strings.
            If BrariRexPlugIn.Instance.DocumentSettings.ImportMode = StringTable.GetString(33800) Then
                BrariRexPlugIn.Instance.DocumentSettings.ImportMode = StringTable.GetString(33798)
            Else
                BrariRexPlugIn.Instance.DocumentSettings.ImportMode = StringTable.GetString(33822)
            End If
            ' Clears the document before reading, so a failed scan import exits without restoring
            ' it.
            ClearDocument(RhinoDoc.ActiveDoc)
            ' The scan is read first and only then loaded into the document; either failure stops
            ' the handler before any flags or layers change.
            If Not BrariRexPlugIn.Instance.CurrentFoot.ImportScanFile(BrariRexPlugIn.Instance.Doc, mySettings.FootFilePath) Then
                MsgBox(StringTable.GetString(33821), MsgBoxStyle.OkOnly, StringTable.GetString(34111))
                Exit Sub
            End If
            If Not BrariRexPlugIn.Instance.CurrentFoot.LoadScanIntoDocument(BrariRexPlugIn.Instance.Doc) Then
                MsgBox(StringTable.GetString(33910), MsgBoxStyle.OkOnly, StringTable.GetString(34111))
                Exit Sub
            End If
        Else
            MsgBox(StringTable.GetString(33872), MsgBoxStyle.OkOnly, StringTable.GetString(34111))
            Exit Sub
        End If

        ' Same post-load steps as in OkButton_Click; they are reached only when both scan steps
        ' succeed.
        BrariRexPlugIn.Instance.DocumentSettings.IsFootLoaded = True
        BrariRexPlugIn.Instance.IsBusy = False
        BrariRexPlugIn.Instance.DocumentSettings.FootLayer.IsVisible = True
        BrariRexPlugIn.Instance.DocumentSettings.FootLayer.CommitChanges()
        BrariRexPlugIn.Instance.DocumentSettings.CurveLayer.IsVisible = True
        BrariRexPlugIn.Instance.DocumentSettings.CurveLayer.CommitChanges()
        BrariRexPlugIn.Instance.DocumentSettings.PointLayer.IsVisible = True
        BrariRexPlugIn.Instance.DocumentSettings.PointLayer.CommitChanges()

        ' Same panel labels and two-place banker's rounding as in the file path.
        Dim myPanel As BrariRexPanel = BrariRexPlugIn.Instance.m_UserControl
        myPanel.Measurement1Label.Text = CStr(Math.Round(myFoot.Length, 2))
        myPanel.Measurement19Label.Text = CStr(Math.Round(myFoot.Width, 2))
        myPanel.Measurement2Label.Text = CStr(Math.Round(myFoot.BallGirth, 2))
        myPanel.Measurement20Label.Text = CStr(Math.Round(myFoot.HeelWidth, 2))
        myPanel.Measurement13Label.Text = CStr(Math.Round(myFoot.InstepGirth, 2))
        myPanel.Measurement14Label.Text = CStr(Math.Round(myFoot.ForeFootInversion, 2))
        myPanel.Measurement6Label.Text = CStr(Math.Round(myFoot.ArchLength, 2))
        myPanel.Measurement7Label.Text = CStr(Math.Round(myFoot.ToeSpring, 2))
        myPanel.Measurement8Label.Text = CStr(Math.Round(myFoot.AnkleGirth, 2))
        myPanel.Measurement9Label.Text = CStr(Math.Round(myFoot.LongHeelGirth, 2))
        myPanel.Measurement12Label.Text = CStr(Math.Round(myFoot.ShortHeelGirth, 2))
        myPanel.Measurement11Label.Text = CStr(Math.Round(myFoot.AverageMalleolusHeight, 2))

        BrariRexPlugIn.Instance.Doc.Views.ActiveView.ActiveViewport.ZoomExtents()
        BrariRexPlugIn.Instance.Doc.Views.Redraw()

        'Measurements

        Dim newMeasurementForm As FootMeasurementForm = New FootMeasurementForm()
        newMeasurementForm.Measurement1Label.Text = CStr(Math.Round(myFoot.Length, 2))
        newMeasurementForm.Measurement2Label.Text = CStr(Math.Round(myFoot.BallGirth, 2))
        newMeasurementForm.Measurement3Label.Text = CStr(Math.Round(myFoot.BallWidth, 2))
        newMeasurementForm.Measurement4Label.Text = CStr(Math.Round(myFoot.BallWidthPerp, 2))
        newMeasurementForm.Measurement5Label.Text = CStr(Math.Round(myFoot.BallLineRatio * NumericConstants.GetDouble(120), 2))
        newMeasurementForm.Measurement6Label.Text = CStr(Math.Round(myFoot.ArchLength, 2))
        newMeasurementForm.Measurement9Label.Text = CStr(Math.Round(myFoot.LongHeelGirth, 2))
        newMeasurementForm.Measurement10Label.Text = CStr(Math.Round(myFoot.ArchWidth, 2))
        newMeasurementForm.Measurement8Label.Text = CStr(Math.Round(myFoot.AnkleGirth, 2))
        newMeasurementForm.Measurement7Label.Text = CStr(Math.Round(myFoot.ToeSpring, 2))
        newMeasurementForm.Measurement12Label.Text = CStr(Math.Round(myFoot.ShortHeelGirth, 2))
        newMeasurementForm.Measurement11Label.Text = CStr(Math.Round(myFoot.AverageMalleolusHeight, 2))
        newMeasurementForm.Measurement13Label.Text = CStr(Math.Round(myFoot.InstepGirth, 2))
        newMeasurementForm.Measurement2Label.Text = CStr(Math.Round(myFoot.BallGirth, 2))
        newMeasurementForm.Measurement14Label.Text = CStr(Math.Round(myFoot.ForeFootInversion, 2))
        newMeasurementForm.Measurement15Label.Text = CStr(Math.Round(myFoot.RearFootInversion, 2))
        newMeasurementForm.Measurement16Label.Text = CStr(Math.Round(myFoot.HeelAxisAngle, 2))
        newMeasurementForm.Measurement17Label.Text = CStr(Math.Round(myFoot.BallLineAngle, 2))
        newMeasurementForm.Measurement20Label.Text = CStr(Math.Round(myFoot.HeelWidth, 2))
        newMeasurementForm.Measurement18Label.Text = CStr(Math.Round(myFoot.WaistGirth * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), 2))
        newMeasurementForm.Measurement19Label.Text = CStr(Math.Round(myFoot.Width))

        ' Same exact-equality category choice as in OkButton_Click; unmatched values select
        ' Category3.
        If BrariRexPlugIn.Instance.CurrentFoot.ArchType = NumericConstants.GetDouble(13) Then
            newMeasurementForm.Category1Radio.Checked = True
        ElseIf BrariRexPlugIn.Instance.CurrentFoot.ArchType = NumericConstants.GetDouble(21) Then
            newMeasurementForm.Category2Radio.Checked = True
        ElseIf BrariRexPlugIn.Instance.CurrentFoot.ArchType = NumericConstants.GetDouble(1) Then
            newMeasurementForm.Category3Radio.Checked = True
        ElseIf BrariRexPlugIn.Instance.CurrentFoot.ArchType = NumericConstants.GetDouble(58) Then
            newMeasurementForm.Category4Radio.Checked = True
        Else
            newMeasurementForm.Category3Radio.Checked = True
        End If

        ' Modeless, owned by the main window; the handler ends while the form stays open.
        newMeasurementForm.Show(RhinoApp.MainWindow())

    End Sub

    ''' <summary>
    ''' Only enables the box. WidthButton_Click reads the checkbox itself when deciding whether to
    ''' store the length.
    ''' </summary>
    Private Sub LengthCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LengthCheckBox.CheckedChanged

        If LengthCheckBox.Checked = True Then
            LengthTextBox.Enabled = True
        Else
            LengthTextBox.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only enables the box; the height setting is written by WidthButton_Click.
    ''' </summary>
    Private Sub HeightCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeightCheckBox.CheckedChanged

        If HeightCheckBox.Checked = True Then
            HeightTextBox.Enabled = True
        Else
            HeightTextBox.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reads no file and does not touch Status or History. It sets the mode, clears the document,
    ''' marks a foot as loaded, adds a sphere mesh with fixed parameters, and opens a measurement
    ''' form filled from whatever values the current Foot already holds.
    ''' </summary>
    Private Sub MeasurementsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeasurementsButton.Click

        Dim footAttributes As Object
        Dim newMeasurementForm As FootMeasurementForm
        Dim myFoot As Foot = BrariRexPlugIn.Instance.CurrentFoot
        Dim mySettings As DocumentSettings = BrariRexPlugIn.Instance.DocumentSettings

        ' Only ImportMode and the units are taken from this form; the other controls are ignored
        ' on this path.
        mySettings.ImportMode = StringTable.GetString(33351)
        If UnitImperialRadio.Checked = True Then
            myFoot.UseImperialUnits = True
        Else
            myFoot.UseImperialUnits = False
        End If
        ClearDocument(RhinoDoc.ActiveDoc)

        ' The loaded flag is set before any geometry exists, and no file is involved.
        BrariRexPlugIn.Instance.DocumentSettings.IsFootLoaded = True
        BrariRexPlugIn.Instance.IsBusy = False
        BrariRexPlugIn.Instance.DocumentSettings.FootLayer.IsVisible = True
        BrariRexPlugIn.Instance.DocumentSettings.FootLayer.CommitChanges()
        BrariRexPlugIn.Instance.DocumentSettings.CurveLayer.IsVisible = True
        BrariRexPlugIn.Instance.DocumentSettings.CurveLayer.CommitChanges()
        BrariRexPlugIn.Instance.DocumentSettings.PointLayer.IsVisible = True
        BrariRexPlugIn.Instance.DocumentSettings.PointLayer.CommitChanges()

        ' Mesh.CreateFromBrep returns an array, and only its first mesh is kept. A null or empty
        ' result would make the index throw before anything is added.
        Dim footSphere As Sphere = New Sphere(Point3d.Origin, NumericConstants.GetDouble(21))
        myFoot.FootMesh = Mesh.CreateFromBrep(footSphere.ToBrep())(0)

        ' Held as Object so CallByName can late-bind a method whose name comes from the string
        ' table. The name is resolved at run time and throws MissingMemberException if no such
        ' member exists. The object is then cast back for AddMesh.
        footAttributes = BrariRexPlugIn.Instance.DocumentSettings.FootAttributes
        CallByName(footAttributes, StringTable.GetString(33146), CallType.Method, StringTable.GetString(33011))
        ' The Guid returned by AddMesh is kept in MeshId.
        myFoot.MeshId = BrariRexPlugIn.Instance.Doc.Objects.AddMesh(myFoot.FootMesh, CType(footAttributes, ObjectAttributes))

        BrariRexPlugIn.Instance.Doc.Views.ActiveView.ActiveViewport.ZoomExtents()
        BrariRexPlugIn.Instance.Doc.Views.Redraw()

        ' Header, name, note and code adjustments are all reset to the same constant. The
        ' Parameter fields take other constants.
        myFoot.HeaderAdjustment = NumericConstants.GetDouble(13)
        myFoot.NameAdjustment = NumericConstants.GetDouble(13)
        myFoot.Parameter1 = NumericConstants.GetDouble(118)
        myFoot.NoteAdjustment = NumericConstants.GetDouble(13)
        myFoot.CodeAdjustment = NumericConstants.GetDouble(13)
        myFoot.Parameter2 = NumericConstants.GetDouble(160)
        myFoot.Parameter3 = NumericConstants.GetDouble(161)
        ' CDbl parses the table string with the current culture, so a decimal value depends on the
        ' regional separator.
        myFoot.Parameter4 = CDbl(StringTable.GetString(32830))

        'Measurements

        newMeasurementForm = New FootMeasurementForm()
        ' Here WaistGirth, BallLineRatio, HeelHeight and HeelAxisAngle are all scaled by the same
        ' ratio. In the file paths, BallLineRatio uses a different factor and HeelAxisAngle is not
        ' scaled.
        newMeasurementForm.Measurement18Label.Text = CStr(Math.Round(myFoot.WaistGirth * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), 2))
        newMeasurementForm.Measurement5Label.Text = CStr(Math.Round(myFoot.BallLineRatio * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), 2))
        newMeasurementForm.Measurement15Label.Text = CStr(Math.Round(myFoot.HeelHeight * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), 2))
        newMeasurementForm.Measurement16Label.Text = CStr(Math.Round(myFoot.HeelAxisAngle * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), 2))
        newMeasurementForm.Measurement14Label.Text = CStr(Math.Round(myFoot.ForeFootInversion, 2))
        newMeasurementForm.Measurement13Label.Text = CStr(Math.Round(myFoot.InstepGirth, 2))
        newMeasurementForm.Measurement14Label.Text = CStr(Math.Round(myFoot.ForeFootInversion, 2))
        newMeasurementForm.Measurement14Label.Text = CStr(Math.Round(myFoot.ForeFootInversion, 2))
        ' Not rounded, so CStr shows the angle at full Double precision.
        newMeasurementForm.Measurement17Label.Text = CStr(myFoot.BallLineAngle)
        ' The category is fixed at the third radio; ArchType is not consulted on this path.
        newMeasurementForm.Category3Radio.Checked = True

        newMeasurementForm.Show(RhinoApp.MainWindow())

    End Sub
End Class
