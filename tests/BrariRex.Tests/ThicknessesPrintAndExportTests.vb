Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.UI

' The material thicknesses, print preparation, exports and the options pages: the work
' each does behind its licence check, run through the host session, and the rules their files hold.
<Collection("UI")>
Public Class ThicknessesPrintAndExportTests

    Private Shared Function Active() As BrariRexPlugIn
        BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings = New DocumentSettings()
        BehindTheLicence.Session()
        p.LicenceType = Nothing
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.BottomActive = New Bottom()
        Return p
    End Function

    Private Shared Sub CloseAll(Of T As Form)()
        For Each f As T In Application.OpenForms.OfType(Of T)().ToList()
            f.Close()
        Next
    End Sub

    ' The command runs to its dialog, reset and refreshed; the dialog's designer makes its label
    ' fonts at the table's size, zero with the empty tables, and that throws before it shows.
    <Fact>
    Public Sub AdjustMaterialThicknessesRunsToItsDialog()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsInitialized = True
                    p.IsSuspended = True
                    p.ModelDimensions = Nothing
                    s.Run("AdjustMaterialThicknesses", New String() {})
                    Assert.IsType(Of ArgumentException)(s.LastException)
                    Assert.Contains("Font", s.LastException.StackTrace)
                    Assert.False(p.IsSuspended)
                    Assert.False(p.IsInitialized)
                    Assert.NotNull(p.ModelDimensions)
                    Assert.Same(s.Doc, p.Doc)
                    Assert.Empty(Application.OpenForms.OfType(Of MaterialThicknesses)().ToList())
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' While a design is being edited the command only tells so and opens no dialog.
    <Fact>
    Public Sub AdjustMaterialThicknessesRefusesWhileEditing()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                p.CurrentDocumentSettings.CurrentlyEditing = True
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("AdjustMaterialThicknesses", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Null(s.LastException)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The dialog's boxes without its designer (whose fonts the empty tables cannot make), each
    ' box holding its number / 10; the save handler is run as the Save button runs it.
    Private Shared Function Boxes() As MaterialThicknesses
        Dim d As MaterialThicknesses = CType(FormatterServices.GetUninitializedObject(GetType(MaterialThicknesses)), MaterialThicknesses)
        For Each f As FieldInfo In GetType(MaterialThicknesses).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(x) x.Name.StartsWith("_ThicknessBox"))
            f.SetValue(d, New TextBox With {.Text = (CInt(f.Name.Substring("_ThicknessBox".Length)) / 10.0).ToString()})
        Next
        Return d
    End Function

    Private Shared Sub Save(d As MaterialThicknesses)
        Try
            GetType(MaterialThicknesses).GetMethod("Button1_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(d, New Object() {Nothing, EventArgs.Empty})
        Catch ex As TargetInvocationException
            ' Only the closing of the designer-less dialog fails, after everything was stored.
            Assert.Contains("Close", ex.InnerException.StackTrace)
        End Try
    End Sub

    ' Save stores every box into the part it belongs to.
    <Fact>
    Public Sub SavingStoresEachBoxIntoItsPart()
        Dim p As BrariRexPlugIn = Active()
        Dim d As MaterialThicknesses = Boxes()
        Save(d)
        Assert.Equal(0.1, p.BottomActive.Thickness1, 6)
        Assert.Equal(2.0, p.BottomActive.Thickness20, 6)
        Assert.Equal(4.0, p.BottomActive.Thickness40, 6)
        Assert.Equal(4.3, p.InsertActive.Thickness43, 6)
        Assert.Equal(4.5, p.LastActive.Thickness45, 6)
    End Sub

    ' The first box that does not parse ends the save: those read before it stay stored, its own
    ' value reads 0 and later ones keep their old values.
    <Fact>
    Public Sub AnUnreadableBoxStopsTheSave()
        Dim p As BrariRexPlugIn = Active()
        p.BottomActive.Thickness19 = 9
        p.BottomActive.Thickness22 = 9
        Dim d As MaterialThicknesses = Boxes()
        d.ThicknessBox19.Text = "x"
        Save(d)
        Assert.Equal(1.4, p.BottomActive.Thickness14, 6)
        Assert.Equal(0.0, p.BottomActive.Thickness19)
        Assert.Equal(9.0, p.BottomActive.Thickness22)
    End Sub

    ' An insert thickness below the minimum is raised to it, with a message.
    <Fact>
    Public Sub AnInsertThicknessBelowTheMinimumIsRaisedToIt()
        Dim p As BrariRexPlugIn = Active()
        Dim d As MaterialThicknesses = Boxes()
        d.ThicknessBox43.Text = (-1.5).ToString()
        Dim shown As List(Of Shown) = Closing(Sub() Save(d))
        Assert.Single(MessageBoxes(shown))
        Assert.Equal(0.0, p.InsertActive.Thickness43)
    End Sub

    ' AdjustMaterial sets its passes and cage (7 passes over 4 x 4 x 1), takes the point the
    ' scripted pick leaves, reloads the last's body and, after each pass, reads back every curve
    ' it edits from the document, hidden; the pick marker is deleted.
    <Fact>
    Public Sub AdjustMaterialReadsBackTheLastsBodyAndCurvesAfterItsPasses()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                Dim l As Last = p.LastActive
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    Dim body As Brep = Brep.CreateFromBox(New BoundingBox(New Point3d(0, 0, 0), New Point3d(100, 40, 30)))
                    l.BLID = s.Doc.Objects.AddBrep(body)
                    Dim names As String() = {"CHmA", "CLb", "CLbm", "CLbl", "CBG", "CBGm", "CBGl", "CIG", "CIGm", "CIGl", "CWG", "CWGm", "CWGl", "CW2G", "CW2Gm", "CW2Gl"}
                    Dim ids As New List(Of Guid)
                    For i As Integer = 0 To names.Length - 1
                        Dim c As NurbsCurve = New LineCurve(New Point3d(i, 0, 0), New Point3d(i, 10, 0)).ToNurbsCurve()
                        Dim id As Guid = s.Doc.Objects.AddCurve(c)
                        GetType(Last).GetProperty(names(i) & "ID").SetValue(l, id)
                        ids.Add(id)
                    Next
                    Dim marker As Guid = s.Doc.Objects.AddPoint(New Point3d(50, 20, 30))
                    Assert.Equal(Result.Success, s.Run("AdjustMaterial", New String() {}))
                    Dim settings As DocumentSettings = p.CurrentDocumentSettings
                    Assert.Equal({7, 4, 4, 1}, {settings.P2PItterations, settings.P2PCagePointsX, settings.P2PCagePointsY, settings.P2PCagePointsZ})
                    Assert.Null(s.Doc.Objects.Find(marker))
                    Assert.Same(s.Doc.Objects.Find(l.BLID).Geometry, l.BL)
                    Assert.False(s.Doc.Objects.Find(l.BLID).Visible)
                    For i As Integer = 0 To names.Length - 1
                        Assert.Same(s.Doc.Objects.Find(ids(i)).Geometry, GetType(Last).GetProperty(names(i)).GetValue(l))
                        Assert.False(s.Doc.Objects.Find(ids(i)).Visible)
                    Next
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.True(s.Doc.Views.RedrawEnabled)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' When the scripted pick leaves no point as the newest object, AdjustMaterial cancels, with the
    ' user's object snaps as they were.
    <Fact>
    Public Sub AdjustMaterialCancelsWithoutAPickedPoint()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                Dim panel As BrariRexPanel = OpenedPanel()
                Dim modes As Rhino.ApplicationSettings.OsnapModes = Rhino.ApplicationSettings.ModelAidSettings.OsnapModes
                Try
                    Rhino.ApplicationSettings.ModelAidSettings.OsnapModes = Rhino.ApplicationSettings.OsnapModes.Near
                    p.LastActive.BLID = s.Doc.Objects.AddBrep(Brep.CreateFromBox(New BoundingBox(New Point3d(0, 0, 0), New Point3d(100, 40, 30))))
                    Assert.Equal(Result.Cancel, s.Run("AdjustMaterial", New String() {}))
                    Assert.Null(s.LastException)
                    Assert.Equal(Rhino.ApplicationSettings.OsnapModes.Near, Rhino.ApplicationSettings.ModelAidSettings.OsnapModes)
                Finally
                    Rhino.ApplicationSettings.ModelAidSettings.OsnapModes = modes
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' While a design is being edited AdjustMaterial tells so and stops before touching anything.
    <Fact>
    Public Sub AdjustMaterialRefusesWhileEditing()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                p.CurrentDocumentSettings.CurrentlyEditing = True
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("AdjustMaterial", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Equal(0, p.CurrentDocumentSettings.P2PItterations)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' ExportMeasurementEquations runs only for the licence type the table names: any other one
    ' ends the command at once, before the panel is touched. (With the empty tables its table
    ' loops never end, so no test runs past its checks.)
    <Fact>
    Public Sub ExportMeasurementEquationsEndsAtOnceForAnotherLicenceType()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.LicenceType = "trial"
                    p.IsSuspended = True
                    Assert.Equal(Result.Success, s.Run("ExportMeasurementEquations", New String() {}))
                    Assert.True(p.IsSuspended)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' While a design is being edited it resumes the plug-in, tells so and fails.
    <Fact>
    Public Sub ExportMeasurementEquationsRefusesWhileEditing()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                p.CurrentDocumentSettings.CurrentlyEditing = True
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("ExportMeasurementEquations", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.False(p.IsSuspended)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The options dialog, shown, with its handlers attached as it loads.
    Private Shared Function ShownOptions() As OptionsForm
        Dim f As New OptionsForm()
        f.Show()
        Return f
    End Function

    ' A user's click on a box: it toggles the box, then the box's Click handlers run.
    Private Shared Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ' Choosing a page fills the fields from the stored settings: the profile and window texts
    ' from the plug-in's settings, the insert value rounded. Every box and flag gets its state
    ' from the table, false with the empty tables, whatever the setting.
    <Fact>
    Public Sub ChoosingAnOptionsPageFillsTheFieldsFromTheStoredSettings()
        Dim p As BrariRexPlugIn = Active()
        p.Settings.SetString("", "3")
        p.LastActive.IncludeChopToe = True
        p.InsertActive.PatchingUSpans = 7.6
        Dim f As OptionsForm = ShownOptions()
        Try
            f.GrdLine_cbox.Checked = True
            f.IncludeChopToeWasTrue = True
            f.TabControl1.SelectedIndex = 1
            Assert.Equal("3", f.billCancelCodeTxt.Text)
            Assert.Equal("3", f.TextBox2.Text)
            Assert.Equal("8", f.billCodeTxt.Text)
            Assert.False(f.GrdLine_cbox.Checked)
            Assert.False(f.IncludeChopToeWasTrue)
        Finally
            f.Close()
        End Try
    End Sub

    ' The closing button writes each field into its setting (a ticked box writes the table's
    ' state, false with the empty tables, here too) and closes the dialog.
    <Fact>
    Public Sub ApplyingTheOptionsWritesEachFieldIntoItsSettingAndCloses()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = Active()
        p.LastActive.MakeSubD = True
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim f As OptionsForm = ShownOptions()
        Try
            f.GrdLockLine_cbox.Checked = True
            panel.OptionCheck1.Checked = True
            f.billCodeTxt.Text = "7"
            f.TextBox1.Text = (2.5).ToString()
            f.SecondTextBox.Text = "12"
            f.openOption_txt.Text = (1.5).ToString()
            f.InputTextBox.Text = "2"
            f.ocancel.PerformClick()
            Assert.False(p.LastActive.MakeSubD)
            Assert.False(panel.OptionCheck1.Checked)
            Assert.Equal(False, p.CurrentDocumentSettings.ShowFullCrossSections)
            Assert.Equal(2.5, p.BottomActive.SupportPlateGap)
            Assert.Equal(7.0, p.InsertActive.PatchingUSpans)
            Assert.Equal(2.0, p.InsertActive.SubDEdgeLength)
            Assert.Equal(1.5, p.LastActive.SubDEdgeLength)
            Assert.Equal(12, p.LastActive.PatchingUSpans)
            Assert.Equal(False, p.CurrentDocumentSettings.Rendered)
            Assert.True(f.IsDisposed)
        Finally
            f.Dispose()
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' With the rendered view chosen, an unreadable transparency stops the apply with a message:
    ' the dialog stays open, the settings before it are written.
    <Fact>
    Public Sub AnUnreadableTransparencyStopsTheApplyWithAMessage()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = Active()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim f As OptionsForm = ShownOptions()
        Try
            f.billCodeTxt.Text = "7"
            f.TextBox1.Text = "1"
            f.SecondTextBox.Text = "1"
            f.openOption_txt.Text = "1"
            f.InputTextBox.Text = "1"
            f.GrdPolylineDraw_opt.Checked = True
            f.ThirdTextBox.Text = "x"
            Dim shown As List(Of Shown) = Closing(Sub() f.ocancel.PerformClick())
            Assert.Single(MessageBoxes(shown))
            Assert.Equal(False, p.CurrentDocumentSettings.Rendered)
            Assert.Equal(7.0, p.InsertActive.PatchingUSpans)
            Assert.False(f.IsDisposed)
        Finally
            f.Close()
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' Ticking the insert value's box shows the stored value rounded in its field; unticking
    ' leaves the text.
    <Fact>
    Public Sub TickingTheInsertValueBoxShowsTheValueRounded()
        Dim p As BrariRexPlugIn = Active()
        p.InsertActive.PatchingUSpans = 7.6
        Dim f As OptionsForm = ShownOptions()
        Try
            ClickOn(f.FourteenthCheckBox)
            Assert.True(f.FourteenthCheckBox.Checked)
            Assert.Equal("8", f.billCodeTxt.Text)
            p.InsertActive.PatchingUSpans = 3
            ClickOn(f.FourteenthCheckBox)
            Assert.Equal("8", f.billCodeTxt.Text)
        Finally
            f.Close()
        End Try
    End Sub

    ' Ticking the dimensions box takes the sock off the length and ball width of a last not yet
    ' established, again at each tick; an established last keeps its values.
    <Fact>
    Public Sub TickingTheDimensionsBoxTakesTheSockOffAnUnestablishedLast()
        Dim p As BrariRexPlugIn = Active()
        Dim l As Last = p.LastActive
        l.Length = 250
        l.BallWidth = 120
        l.SockThickness = 5
        Dim f As OptionsForm = ShownOptions()
        Try
            ClickOn(f.GrdVertex_cbox)
            Assert.Equal(245.0, l.Length)
            Assert.Equal(115.0, l.BallWidth)
            ClickOn(f.GrdVertex_cbox)
            Assert.Equal(245.0, l.Length)
            ClickOn(f.GrdVertex_cbox)
            Assert.Equal(240.0, l.Length)
            l.Established = True
            ClickOn(f.GrdVertex_cbox)
            ClickOn(f.GrdVertex_cbox)
            Assert.Equal(240.0, l.Length)
        Finally
            f.Close()
        End Try
    End Sub

    ' Without a used credit on the last, PrintPrep only tells so; it presets nothing and opens no
    ' sheet.
    <Fact>
    Public Sub PrintPrepWithoutACreditOnlyTellsSo()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                p.LastActive.ThymbolDiameter = 5
                p.IsInitialized = True
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("PrintPrep", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Equal(5.0, p.LastActive.ThymbolDiameter)
                    Assert.Empty(Application.OpenForms.OfType(Of PrintPrepForm)().ToList())
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' With a used credit, PrintPrep presets the last's, the insert's and the bottom's print values
    ' (the table's values, zero here) and opens the print sheet showing them; with the insert
    ' included, the sheet's insert choice is set.
    <Fact>
    Public Sub PrintPrepPresetsThePrintValuesAndOpensTheSheet()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                p.LastActive.MorphCreditUsed = True
                p.LastActive.ThymbolDiameter = 5
                p.LastActive.QuadMeshCount = 9
                p.InsertActive.IncludeInsert = True
                p.InsertActive.PatchingUSpans = 12
                p.BottomActive.SupportPlateGap = 3
                p.IsInitialized = True
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("PrintPrep", New String() {}))
                    Dim f As PrintPrepForm = Assert.Single(Application.OpenForms.OfType(Of PrintPrepForm)().ToList())
                    Assert.Equal(0.0, p.LastActive.ThymbolDiameter)
                    Assert.Equal(0, p.LastActive.QuadMeshCount)
                    Assert.Equal(0.0, p.InsertActive.PatchingUSpans)
                    Assert.Equal(0.0, p.BottomActive.SupportPlateGap)
                    Assert.Equal("0", f.PrintPrepTextBox311.Text)
                    Assert.False(p.InsertActive.IsShell)
                    Assert.False(p.IsSuspended)
                Finally
                    CloseAll(Of PrintPrepForm)()
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' PrintPrepOrthotic stops before anything when the last's credit is unused, and while a design
    ' is being edited it tells so and builds nothing. Otherwise it turns redraw off and gathers the
    ' last's base parts for the print into an array the tables size (no slot while they read zero),
    ' so it ends there, nothing added.
    <Fact>
    Public Sub PrintPrepOrthoticStopsWithoutACreditOrWhileEditingThenGathersTheBaseParts()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    Assert.Equal(Result.Success, s.Run("PrintPrepOrthotic", New String() {}))
                    Assert.True(p.IsSuspended)
                    p.LastActive.MorphCreditUsed = True
                    p.CurrentDocumentSettings.CurrentlyEditing = True
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("PrintPrepOrthotic", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.False(p.IsSuspended)
                    Assert.True(s.Doc.Views.RedrawEnabled)
                    p.CurrentDocumentSettings.CurrentlyEditing = False
                    Assert.Equal(Result.Failure, s.Run("PrintPrepOrthotic", New String() {}))
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.False(s.Doc.Views.RedrawEnabled)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    s.Doc.Views.RedrawEnabled = True
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    Private Shared Function ShownSheet() As PrintPrepForm
        Dim f As New PrintPrepForm()
        f.Show()
        Return f
    End Function

    ' Applying the sheet's preferences stores each field into the last's print value and each
    ' box into its printing flag, then refreshes the document.
    <Fact>
    Public Sub ApplyingThePrintPreferencesStoresTheFieldsIntoTheLast()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = Active()
        Dim f As PrintPrepForm = ShownSheet()
        Try
            For Each t As TextBox In {f.PrintPrepTextBox311, f.PrintPrepTextBox411, f.PrintPrepTextBox73, f.PrintPrepTextBox83}
                t.Text = "1"
            Next
            For Each t As TextBox In GetType(PrintPrepForm).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(x) x.FieldType Is GetType(TextBox) AndAlso x.Name.StartsWith("_PrintPrepTextBox")).Select(Function(x) DirectCast(x.GetValue(f), TextBox))
                If t.Text = "" Then t.Text = "2"
            Next
            f.PrintPrepTextBox311.Text = (2.5).ToString()
            f.PrintPrepTextBox73.Text = "7"
            f.PrintPrepCheckBox62.Checked = True
            f.PrintPrepCheckBox86.Checked = False
            f.PrimaryButton.PerformClick()
            Assert.Equal(2.5, p.LastActive.ThymbolDiameter)
            Assert.Equal(1.0, p.LastActive.ThymbolDepth)
            Assert.Equal(7.0, p.LastActive.ThymbolHeadDiameter)
            Assert.True(p.LastActive.IncludeHangerPullHole)
            Assert.False(p.LastActive.MirrorLeftRightForPrinting)
            Assert.Equal(2.5, p.LastActive.Value1)
        Finally
            f.Close()
        End Try
    End Sub

    ' Ticking the default printer clears and locks the printer's name and locks the printer
    ' options; the options box enables its group.
    <Fact>
    Public Sub TheDefaultPrinterBoxClearsAndLocksThePrinterName()
        BehindTheLicence.Session()
        Active()
        Dim f As PrintPrepForm = ShownSheet()
        Try
            f.TextBoxPrinterName.Text = "plotter"
            f.CheckBoxUseDefaultPrinter.Checked = True
            Assert.Equal("", f.TextBoxPrinterName.Text)
            Assert.False(f.TextBoxPrinterName.Enabled)
            Assert.False(f.ButtonPrintOptions.Enabled)
            f.CheckBoxUseDefaultPrinter.Checked = False
            Assert.True(f.TextBoxPrinterName.Enabled)
            Assert.True(f.ButtonPrintOptions.Enabled)
            f.CheckBoxEnableOptions.Checked = True
            Assert.True(f.GroupBoxOptions.Enabled)
            f.CheckBoxEnableOptions.Checked = False
            Assert.False(f.GroupBoxOptions.Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    ' The sheet's settings store the patient's name, then the quantity; a quantity that is not a
    ' number stops there, with the name already stored.
    <Fact>
    Public Sub ThePrintSettingsStoreThePatientThenStopAtAnUnreadableQuantity()
        BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = Active()
        Dim f As PrintPrepForm = ShownSheet()
        Try
            f.TextPatientName.Text = "A. Patient"
            f.TextQuantity.Text = "2"
            f.PrintPrepButton202.PerformClick()
            Assert.Equal("A. Patient", p.LastActive.PatientName)
            Assert.Equal(2, p.LastActive.Quantity)
            f.TextPatientName.Text = "B. Patient"
            f.TextQuantity.Text = "two"
            Assert.ThrowsAny(Of InvalidCastException)(Sub() f.PrintPrepButton202.PerformClick())
            Assert.Equal("B. Patient", p.LastActive.PatientName)
            Assert.Equal(2, p.LastActive.Quantity)
        Finally
            f.Close()
        End Try
    End Sub

    ' ExportLastParameters resumes the plug-in (a table flag, off), then runs only when the document
    ' holds the design: its three document tests (BrepOperations.SelectionChecks) set their found flag from the
    ' tables, which read zero here, so even with the last's object in the document it fails with
    ' its message and opens no file dialog.
    <Fact>
    Public Sub ExportLastParametersStopsWhenTheDocumentTestsFindNoDesign()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                p.ForefootActive = New Foot()
                p.LastActive.CAStID = s.Doc.Objects.AddCurve(New Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0)).ToNurbsCurve())
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("ExportLastParameters", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Null(s.LastException)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Single(shown)
                    Assert.False(p.IsSuspended)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' ExportSupportParameters runs only for the licence type the table names; while a design is
    ' being edited it tells so and fails; otherwise, as ExportLastParameters, its document tests
    ' find no design while the tables read zero, and it fails with that message, no file dialog.
    <Fact>
    Public Sub ExportSupportParametersEndsForAnotherLicenceTypeAndRefusesWhileEditingOrWithoutTheDesign()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Active()
                p.ForefootActive = New Foot()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    p.LicenceType = "trial"
                    Assert.Equal(Result.Success, s.Run("ExportSupportParameters", New String() {}))
                    Assert.True(p.IsSuspended)
                    p.LicenceType = Nothing
                    p.CurrentDocumentSettings.CurrentlyEditing = True
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("ExportSupportParameters", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.False(p.IsSuspended)
                    p.CurrentDocumentSettings.CurrentlyEditing = False
                    shown = Closing(Sub() r = s.Run("ExportSupportParameters", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Null(s.LastException)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Single(shown)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

End Class
