' PrintPrepForm is a Windows Forms form that holds print-preparation controls and, in
' ApplyPrintPreferences, copies their states into a shared settings object of type Last. The
' method first resolves that object, then writes check-box flags into it and then numeric values,
' each read from the form through a numbered reader class that is handed the form itself. After
' all values are stored, it passes the active document to ExitHandler.Run and then shows one or
' two prompts, so the settings are fully written before that run starts.
Partial Public Class PrintPrepForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are Friend and WithEvents, so code in the same assembly can reach them and
    ''' handlers can bind to them with Handles clauses. ApplyPrintPreferences does not touch these
    ''' fields by name; it goes through reader classes that take the form.
    ''' </summary>
    Friend WithEvents PageRangeAllRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PageRangeCurrentRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PageRangeSelectionRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PageRangeCustomRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PageRangeLabel As System.Windows.Forms.Label
    Friend WithEvents GeneralTab As System.Windows.Forms.TabPage
    Friend WithEvents PageRangeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents PageRangeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OrientationPortraitRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OrientationLandscapeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PaperSizeA4Radio As System.Windows.Forms.RadioButton
    Friend WithEvents PaperSizeLetterRadio As System.Windows.Forms.RadioButton
    Friend WithEvents PaperSizeLegalRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CopiesLabel As System.Windows.Forms.Label
    Friend WithEvents ScaleLabel As System.Windows.Forms.Label
    Friend WithEvents ScaleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ColorModeColorRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ColorModeGrayscaleRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CopiesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MarginLabel As System.Windows.Forms.Label
    Friend WithEvents MarginTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FooterLabel As System.Windows.Forms.Label
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents FooterTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShowHeaderCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DuplexNoneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DuplexLongEdgeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DuplexShortEdgeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CollateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ZoomTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ZoomLabel As System.Windows.Forms.Label
    Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents HelpLink As System.Windows.Forms.LinkLabel
    Friend WithEvents MarginsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MarginsNormalRadio As System.Windows.Forms.RadioButton
    Friend WithEvents MarginsNarrowRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ShowBordersCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PrintBackgroundsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents AdvancedTab As System.Windows.Forms.TabPage
    Friend WithEvents PreviewButton As System.Windows.Forms.Button
    Friend WithEvents PreviewLabel As System.Windows.Forms.Label
    Friend WithEvents PreviewTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FitToPageCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PrintHeadersCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PrinterNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ShowGridCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ReverseOrderCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ManualFeedCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SinglePageRadio As System.Windows.Forms.RadioButton
    Friend WithEvents TwoUpRadio As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' The signature matches the standard EventHandler delegate, so the method can be attached to
    ''' any control event with AddHandler. It only writes settings and shows prompts, and returns
    ''' nothing to the caller.
    ''' </summary>
    Private Sub ApplyPrintPreferences(sender As Object, e As EventArgs)

        Dim settings As Last
        ' The result of GetInstance is passed to Resolve, and every Assign call below writes into
        ' this one object. It must be obtained before any Assign call.
        settings = SingletonHolder456.Resolve(SingletonHolder455.GetInstance())

        '------------------------------------------------------------------------

        LastFlagSetter01.Assign(settings, CheckedStateHelper.IsChecked(PrintPrepCheckReader01.Read(Me)))
        ' Each flag line reads one check control, turns its state into a Boolean with
        ' CheckedStateHelper.IsChecked, and stores it with the matching setter. Setter and reader
        ' numbers differ here (setter 02 takes reader 04, setter 04 takes reader 06), so each
        ' pairing is fixed per line and must be kept together when lines are moved. Reader 03 is
        ' not stored here; it drives the prompt condition further down.
        LastFlagSetter02.Assign(settings, CheckedStateHelper.IsChecked(PrintPrepCheckReader04.Read(Me)))
        LastFlagSetter03.Assign(settings, CheckedStateHelper.IsChecked(PrintPrepCheckReader02.Read(Me)))
        LastFlagSetter04.Assign(settings, CheckedStateHelper.IsChecked(PrintPrepCheckReader06.Read(Me)))
        LastFlagSetter05.Assign(settings, CheckedStateHelper.IsChecked(PrintPrepCheckReader05.Read(Me)))

        '------------------------------------------------------------------------

        LastValueSetter01.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader01.Read(Me))))
        LastValueSetter02.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader02.Read(Me))))
        LastValueSetter03.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader03.Read(Me))))
        LastValueSetter04.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader04.Read(Me))))
        LastValueSetter05.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader05.Read(Me))))
        LastValueSetter06.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader06.Read(Me))))
        LastValueSetter07.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader07.Read(Me))))
        LastValueSetter08.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader08.Read(Me))))
        LastValueSetter09.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader09.Read(Me))))
        LastValueSetter10.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader10.Read(Me))))
        LastValueSetter11.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader11.Read(Me))))
        LastValueSetter12.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader12.Read(Me))))
        LastValueSetter13.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader13.Read(Me))))
        ' Only this value is rescaled before it is stored. Evaluation runs left to right, so an
        ' input of 5 becomes (5 × GetDouble(31)) ÷ GetDouble(32). Because the VB / operator yields
        ' a Double, a zero from GetDouble(32) gives Infinity or NaN rather than an exception.
        LastValueSetter14.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader14.Read(Me))) * DataTables.GetDouble(31) / DataTables.GetDouble(32))
        LastValueSetter15.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader15.Read(Me))))
        LastValueSetter16.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader16.Read(Me))))
        LastValueSetter17.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader17.Read(Me))))
        LastValueSetter18.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader18.Read(Me))))
        LastValueSetter19.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader19.Read(Me))))
        ' From here on, setter numbers no longer follow reader numbers: reader 20 feeds setter 22,
        ' readers 21 and 22 feed setters 20 and 21, reader 27 feeds setter 30, and readers 37 and
        ' 38 feed setters 24 and 25. Keep each setter with its own reader when editing.
        LastValueSetter22.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader20.Read(Me))))
        LastValueSetter20.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader21.Read(Me))))
        LastValueSetter21.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader22.Read(Me))))
        LastValueSetter23.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader23.Read(Me))))
        LastValueSetter26.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader24.Read(Me))))
        LastValueSetter27.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader25.Read(Me))))
        LastValueSetter28.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader26.Read(Me))))
        LastValueSetter30.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader27.Read(Me))))
        LastValueSetter29.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader28.Read(Me))))
        LastValueSetter31.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader29.Read(Me))))
        LastValueSetter32.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader30.Read(Me))))
        LastValueSetter33.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader31.Read(Me))))
        LastValueSetter34.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader32.Read(Me))))
        LastValueSetter35.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader33.Read(Me))))
        LastValueSetter36.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader34.Read(Me))))
        LastValueSetter37.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader35.Read(Me))))
        LastValueSetter38.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader36.Read(Me))))
        LastValueSetter24.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader37.Read(Me))))
        LastValueSetter25.Assign(settings, ValueConverter2.ToDouble(ControlValueReader.ReadValue(PrintPrepInputReader38.Read(Me))))

        '------------------------------------------------------------------------

        ExitHandler.Run(ActiveDocumentProvider.GetDocument())

        '------------------------------------------------------------------------

        If If(ControlChecker.IsChecked(PrintPrepCheckReader03.Read(Me)), 1, 0) = DataTables.GetInt(0) Then
            ' This prompt appears only when the control from reader 03, mapped to 1 if checked and
            ' 0 if not, equals DataTables.GetInt(0). For example, with the box checked it shows
            ' only if GetInt(0) returns 1. The second argument is True whenever GetInt(2) is not
            ' zero. This runs after ExitHandler.Run has processed the active document.
            CommandPrompt2.Show(StringTable.GetString(94742), DataTables.GetInt(2) <> 0)
        End If

        ' This prompt is shown on every call, after the conditional one. So when the condition
        ' above holds, two prompts appear in order: string 94742 first, then string 94822. Both
        ' receive the same flag derived from GetInt(2).
        CommandPrompt2.Show(StringTable.GetString(94822), DataTables.GetInt(2) <> 0)

    End Sub

End Class
