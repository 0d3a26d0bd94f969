' Pushes the form's checkbox, choice and text-field state into the current document's Last, Foot,
' Bottom, Insert and settings models. It then derives dependent values, refreshes the view and
' writes rounded model values back into the form. BuildDocument keeps a fixed order: option flags
' first, then the chart and shape fields, then the base and section inputs, then scaled values and
' section totals, and only after those a refresh and the display updates. Every model is reached
' through a getter applied to the document from SingletonHolder455.GetDocument, and that getter is
' called again at many steps rather than cached. Many guards turn a Boolean into 1 or 0 and
' compare it with the integer at DataTables index 0, so that one table entry steers every such
' guard in the method.
Partial Friend NotInheritable Class MainForm
    Inherits Form

    Friend Sub BuildDocument()
        ' Gate: when FeatureGate's 0/1 result equals the index-0 integer, the method returns
        ' before touching any model or control.
        If If(FeatureGate.IsEnabled(), 1, 0) = DataTables.GetInt(0) Then Return
        ' These locals are captured once. Later steps mix them with fresh getter calls on the same
        ' document, so both paths must reach the same models for the written and displayed values
        ' to agree.
        Dim lastModel As Global.BrariRex.Last = SingletonHolder456.GetLast(SingletonHolder455.GetDocument())
        Dim footModel As Global.BrariRex.Foot = SingletonHolder479.GetFoot(SingletonHolder455.GetDocument())
        Dim bottomModel As Global.BrariRex.Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetDocument())
        Dim insertModel As Global.BrariRex.Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetDocument())
        Dim settings As Global.BrariRex.DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetDocument())
        ' These three toggles are applied before the name check below, so they take effect for
        ' every document.
        ParameterApplier.Apply(lastModel, ControlChecker.IsChecked(ParameterToggle.GetControl(Me)))
        InsertFlagSetter.Write(insertModel, CheckedStateHelper.IsChecked(OptionSource.GetControl(Me)))
        CurveFlagSetter.Write(bottomModel, CheckedStateHelper.IsChecked(LayerOptionSource.GetControl(Me)))
        ' VB's And does not short-circuit, so BrepExistenceCheck.Exists and the comparison of the
        ' axis control's text with an empty string both run every time. CurveOptionSetter writes
        ' the table double at index 9 only when both conditions hold.
        If BrepExistenceCheck.Exists(bottomModel) And SingletonHolder574.Compare(ControlValueReader.Read(AxisOptionAccessor.GetControl(Me)), "", DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then CurveOptionSetter.Write(bottomModel, DataTables.GetDouble(9))
        ' Everything up to the matching End If runs only when the document name, compared against
        ' string-table entry 94545, yields the index-0 integer. Otherwise these choices, styles
        ' and toggles keep whatever the models already held.
        If SingletonHolder574.Compare(SingletonHolder573.GetName(SingletonHolder455.GetDocument()), StringTable.Lookup(94545), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            ' The ElseIf chain takes the first checked choice in order 1 to 6. If none is checked,
            ' no curve parameter is written and the previous value stays. Choice 2 here and
            ' CurveChoice2 below both use the table double at index 21.
            If ControlChecker.IsChecked(ParameterChoice1.GetControl(Me)) Then
                CurveParameterSetter.Write(lastModel, DataTables.GetDouble(27))
            ElseIf ControlChecker.IsChecked(ParameterChoice2.GetControl(Me)) Then
                CurveParameterSetter.Write(lastModel, DataTables.GetDouble(21))
            ElseIf ControlChecker.IsChecked(ParameterChoice3.GetControl(Me)) Then
                CurveParameterSetter.Write(lastModel, DataTables.GetDouble(1))
            ElseIf ControlChecker.IsChecked(ParameterChoice4.GetControl(Me)) Then
                CurveParameterSetter.Write(lastModel, DataTables.GetDouble(58))
            ElseIf ControlChecker.IsChecked(ParameterChoice5.GetControl(Me)) Then
                CurveParameterSetter.Write(lastModel, DataTables.GetDouble(5))
            ElseIf ControlChecker.IsChecked(ParameterChoice6.GetControl(Me)) Then
                CurveParameterSetter.Write(lastModel, DataTables.GetDouble(53))
            End If
            ' The same first-match rule applies to the three insert styles, which are strings from
            ' the string table rather than numbers.
            If ControlChecker.IsChecked(InsertStyleChoice1.GetControl(Me)) Then
                InsertStyleSetter.Write(insertModel, StringTable.Lookup(94378))
            ElseIf ControlChecker.IsChecked(InsertStyleChoice2.GetControl(Me)) Then
                InsertStyleSetter.Write(insertModel, StringTable.Lookup(94389))
            ElseIf ControlChecker.IsChecked(InsertStyleChoice3.GetControl(Me)) Then
                InsertStyleSetter.Write(insertModel, StringTable.Lookup(94337))
            End If
            ' There are only two curve choices. With neither checked, the bottom model keeps its
            ' current curve value.
            If ControlChecker.IsChecked(CurveChoice1.GetControl(Me)) Then
                CurveSetter.Write(bottomModel, DataTables.GetDouble(13))
            ElseIf ControlChecker.IsChecked(CurveChoice2.GetControl(Me)) Then
                CurveSetter.Write(bottomModel, DataTables.GetDouble(21))
            End If
            ' Each of these eight toggles is written on every pass through this block, so
            ' unchecking a box writes False rather than leaving the earlier flag in place.
            InsertOptionSetter1.Write(insertModel, ControlChecker.IsChecked(InsertToggle1.GetControl(Me)))
            InsertOptionSetter2.Write(insertModel, CheckedStateHelper.IsChecked(InsertToggle2.GetControl(Me)))
            InsertOptionSetter3.Write(insertModel, ControlChecker.IsChecked(InsertToggle3.GetControl(Me)))
            InsertOptionSetter4.Write(insertModel, ControlChecker.IsChecked(InsertToggle4.GetControl(Me)))
            LastOptionSetter.Write(lastModel, CheckedStateHelper.IsChecked(LastToggle1.GetControl(Me)))
            CurveExtender2.Write(lastModel, CheckedStateHelper.IsChecked(LastToggle2.GetControl(Me)))
            CurveMover.Write(lastModel, CheckedStateHelper.IsChecked(LastToggle3.GetControl(Me)))
            ParameterWriter.Write(lastModel, CheckedStateHelper.IsChecked(LastToggle4.GetControl(Me)))
        End If
        ' Settings toggles are written whatever the name check gave. They are written before the
        ' FlagCheck and ModeCheck calls that read settings later in this method.
        SettingsOptionSetter1.Write(settings, CheckedStateHelper.IsChecked(SettingsToggle1.GetControl(Me)))
        SettingsOptionSetter2.Write(settings, CheckedStateHelper.IsChecked(SettingsToggle2.GetControl(Me)))
        SettingsOptionSetter3.Write(settings, CheckedStateHelper.IsChecked(SettingsToggle3.GetControl(Me)))
        SettingsOptionSetter4.Write(settings, CheckedStateHelper.IsChecked(SettingsToggle4.GetControl(Me)))
        SettingsOptionSetter5.Write(settings, CheckedStateHelper.IsChecked(SettingsToggle5.GetControl(Me)))

        ' Each of the five chart and shape blocks follows one pattern: read the field text,
        ' preload value with the model's current value, pass both to ValueParser.TryParse, then
        ' hand value to the paired writer or adder. The parse result is ignored here, so these
        ' five fields never stop the method. If TryParse leaves value alone, the model's own value
        ' is simply stored again.
        Dim text As String = ControlValueReader.Read(FirstChartBinder.GetControl(Me))
        ' The target is fetched again from the document for each of these five fields, whereas the
        ' section inputs below use lastModel directly.
        Dim target As Global.BrariRex.Last = SingletonHolder456.GetLast(SingletonHolder455.GetDocument())
        Dim value As Double = SingletonHolder468.Read(target)
        ValueParser.TryParse(text, value)
        PointAdder2.Add(target, value)

        text = ControlValueReader.Read(SecondChartBinder.GetControl(Me))
        target = SingletonHolder456.GetLast(SingletonHolder455.GetDocument())
        value = SingletonHolder502.Read(target)
        ValueParser.TryParse(text, value)
        SingletonHolder503.Write(target, value)

        text = ControlValueReader.Read(ShapeOffsetBinder.GetControl(Me))
        target = SingletonHolder456.GetLast(SingletonHolder455.GetDocument())
        value = SingletonHolder500.Read(target)
        ValueParser.TryParse(text, value)
        SingletonHolder501.Write(target, value)

        text = ControlValueReader.Read(ThirdChartBinder.GetControl(Me))
        target = SingletonHolder456.GetLast(SingletonHolder455.GetDocument())
        value = ThirdValueReader.Read(target)
        ValueParser.TryParse(text, value)
        LengthAdder.Add(target, value)

        text = ControlValueReader.Read(FourthChartBinder.GetControl(Me))
        target = SingletonHolder456.GetLast(SingletonHolder455.GetDocument())
        value = SingletonHolder518.Read(target)
        ValueParser.TryParse(text, value)
        SingletonHolder521.Write(target, value)

        ' From here on the parse result matters. Each of the eight base and section inputs writes
        ' value first and only then checks parsed. The field that stops the method has therefore
        ' already been stored, while every later field, the scaled values, the totals, the refresh
        ' and the display are skipped for this call.
        Dim parsed As Boolean
        text = ControlValueReader.Read(BaseValueField.GetControl(Me))
        target = lastModel
        value = BaseValueReader.Read(target)
        parsed = ValueParser.TryParse(text, value)
        BaseValueWriter.Write(target, value)
        ' Compares parsed's 0/1 form with the index-0 integer, the same comparison style used by
        ' the gate at the top.
        If If(parsed, 1, 0) = DataTables.GetInt(0) Then Return

        text = ControlValueReader.Read(Section1InputField.GetControl(Me))
        target = lastModel
        value = Section1InputReader.Read(target)
        parsed = ValueParser.TryParse(text, value)
        Section1InputWriter.Write(target, value)
        If If(parsed, 1, 0) = DataTables.GetInt(0) Then Return

        text = ControlValueReader.Read(Section2InputField.GetControl(Me))
        target = lastModel
        value = Section2InputReader.Read(target)
        parsed = ValueParser.TryParse(text, value)
        Section2InputWriter.Write(target, value)
        If If(parsed, 1, 0) = DataTables.GetInt(0) Then Return

        text = ControlValueReader.Read(Section3InputField.GetControl(Me))
        target = lastModel
        value = Section3InputReader.Read(target)
        parsed = ValueParser.TryParse(text, value)
        Section3InputWriter.Write(target, value)
        If If(parsed, 1, 0) = DataTables.GetInt(0) Then Return

        text = ControlValueReader.Read(Section4InputField.GetControl(Me))
        target = lastModel
        value = Section4InputReader.Read(target)
        parsed = ValueParser.TryParse(text, value)
        Section4InputWriter.Write(target, value)
        If If(parsed, 1, 0) = DataTables.GetInt(0) Then Return

        text = ControlValueReader.Read(Section4ExtraField.GetControl(Me))
        target = lastModel
        value = Section4ExtraReader.Read(target)
        parsed = ValueParser.TryParse(text, value)
        Section4ExtraWriter.Write(target, value)
        If If(parsed, 1, 0) = DataTables.GetInt(0) Then Return

        text = ControlValueReader.Read(Section5InputField.GetControl(Me))
        target = lastModel
        value = Section5InputReader.Read(target)
        parsed = ValueParser.TryParse(text, value)
        Section5InputWriter.Write(target, value)
        If If(parsed, 1, 0) = DataTables.GetInt(0) Then Return

        text = ControlValueReader.Read(Section5ExtraField1.GetControl(Me))
        target = lastModel
        value = Section5ExtraReader1.Read(target)
        parsed = ValueParser.TryParse(text, value)
        Section5ExtraWriter1.Write(target, value)
        If If(parsed, 1, 0) = DataTables.GetInt(0) Then Return

        text = ControlValueReader.Read(Section5ExtraField2.GetControl(Me))
        target = lastModel
        value = Section5ExtraReader2.Read(target)
        parsed = ValueParser.TryParse(text, value)
        Section5ExtraWriter2.Write(target, value)
        If If(parsed, 1, 0) = DataTables.GetInt(0) Then Return

        ' All five scaled values are derived from the base value written above. Writers 1, 2 and 5
        ' multiply it by the table double at index 1, and writers 3 and 4 by the double at index
        ' 58. For example, with a base of 20 and a factor k at index 1, writers 1, 2 and 5 each
        ' receive 20 × k.
        ScaledValueWriter1.Write(SingletonHolder456.GetLast(SingletonHolder455.GetDocument()), BaseValueReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())) * DataTables.GetDouble(1))
        ScaledValueWriter2.Write(SingletonHolder456.GetLast(SingletonHolder455.GetDocument()), BaseValueReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())) * DataTables.GetDouble(1))
        ScaledValueWriter3.Write(SingletonHolder456.GetLast(SingletonHolder455.GetDocument()), BaseValueReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())) * DataTables.GetDouble(58))
        ScaledValueWriter4.Write(SingletonHolder456.GetLast(SingletonHolder455.GetDocument()), BaseValueReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())) * DataTables.GetDouble(58))
        ScaledValueWriter5.Write(SingletonHolder456.GetLast(SingletonHolder455.GetDocument()), BaseValueReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())) * DataTables.GetDouble(1))
        ' Each section total is its start value plus the inputs parsed above; section 4 adds one
        ' extra term and section 5 adds two. With start 10, input 2.5 and extra 1, section 4's
        ' total is 10 + 2.5 + 1 = 13.5. These lines come after every early return, so they run
        ' only when all eight inputs passed their checks.
        Section1TotalWriter.Write(lastModel, Section1StartReader.Read(lastModel) + Section1InputReader.Read(lastModel))
        Section2TotalWriter.Write(lastModel, Section2StartReader.Read(lastModel) + Section2InputReader.Read(lastModel))
        Section3TotalWriter.Write(lastModel, Section3StartReader.Read(lastModel) + Section3InputReader.Read(lastModel))
        Section4TotalWriter.Write(lastModel, Section4StartReader.Read(lastModel) + Section4InputReader.Read(lastModel) + Section4ExtraReader.Read(lastModel))
        Section5TotalWriter.Write(lastModel, Section5StartReader.Read(lastModel) + Section5InputReader.Read(lastModel) + Section5ExtraReader1.Read(lastModel) + Section5ExtraReader2.Read(lastModel))
        ' The refresh is called only after every model write above has been made.
        ViewRefresher.Refresh()
        ' VB's Or evaluates both checks. The first branch runs when either FlagCheck or ModeCheck
        ' gives a 0/1 result equal to the index-0 integer; otherwise the second branch runs. Both
        ' branches begin by clearing the view.
        If If(FlagCheck.Check(SingletonHolder476.GetSettings(SingletonHolder455.GetDocument())), 1, 0) = DataTables.GetInt(0) Or If(ModeCheck.Check(SingletonHolder476.GetSettings(SingletonHolder455.GetDocument())), 1, 0) = DataTables.GetInt(0) Then
            ViewClearer.Clear()
            ' CurveSelectionHelper gets the foot, last and insert locals captured at the top. Five
            ' foot values are then shown, each passed through Round with the integer at table
            ' index 2 and then formatted.
            CurveSelectionHelper.Apply(footModel, lastModel, insertModel)
            ChartBinder.SetText(FootValueField1.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(ScaleCalculator.Calculate(SingletonHolder479.GetFoot(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
            ChartBinder.SetText(FootValueField2.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(FootValueReader1.Read(SingletonHolder479.GetFoot(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
            ChartBinder.SetText(FootValueField3.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(FootValueReader2.Read(SingletonHolder479.GetFoot(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
            ChartBinder.SetText(FootValueField4.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(FootValueReader3.Read(SingletonHolder479.GetFoot(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
            ChartBinder.SetText(FootValueField5.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(FootValueReader4.Read(SingletonHolder479.GetFoot(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        Else
            ViewClearer.Clear()
            ' After rebuilding Last, the five chart and shape values are written back into the
            ' same fields they were read from. Any text that did not change the model is therefore
            ' replaced by the model's value.
            LastRebuilder.Rebuild()
            ChartBinder.SetText(FirstChartBinder.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder468.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
            ChartBinder.SetText(SecondChartBinder.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder502.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
            ChartBinder.SetText(ShapeOffsetBinder.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder500.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
            ChartBinder.SetText(ThirdChartBinder.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(ThirdValueReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
            ChartBinder.SetText(FourthChartBinder.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder518.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        End If
        ' This display section runs after either branch. For each section, the start field and
        ' result label are always rewritten. The input field is rewritten only when
        ' InputStateCheck's 0/1 result equals the index-0 integer. Section4ExtraField and both
        ' section 5 extra fields are rewritten unconditionally.
        ChartBinder.SetText(Section1StartField.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section1StartReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        If If(InputStateCheck.Check(Section1InputField.GetControl(Me)), 1, 0) = DataTables.GetInt(0) Then ChartBinder.SetText(Section1InputField.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section1InputReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        LabelWriter.SetText(Section1ResultLabel.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section1ResultReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        ChartBinder.SetText(Section2StartField.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section2StartReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        If If(InputStateCheck.Check(Section2InputField.GetControl(Me)), 1, 0) = DataTables.GetInt(0) Then ChartBinder.SetText(Section2InputField.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section2InputReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        LabelWriter.SetText(Section2ResultLabel.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section2ResultReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        ChartBinder.SetText(Section3StartField.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section3StartReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        If If(InputStateCheck.Check(Section3InputField.GetControl(Me)), 1, 0) = DataTables.GetInt(0) Then ChartBinder.SetText(Section3InputField.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section3InputReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        LabelWriter.SetText(Section3ResultLabel.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section3ResultReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        ChartBinder.SetText(Section4StartField.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section4StartReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        If If(InputStateCheck.Check(Section4InputField.GetControl(Me)), 1, 0) = DataTables.GetInt(0) Then ChartBinder.SetText(Section4InputField.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section4InputReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        ChartBinder.SetText(Section4ExtraField.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section4ExtraReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        LabelWriter.SetText(Section4ResultLabel.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section4ResultReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        ' Section 5's start value goes to the control returned by ParentHandleProvider.
        ChartBinder.SetText(ParentHandleProvider.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section5StartReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        If If(InputStateCheck.Check(Section5InputField.GetControl(Me)), 1, 0) = DataTables.GetInt(0) Then ChartBinder.SetText(Section5InputField.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section5InputReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        ChartBinder.SetText(Section5ExtraField1.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section5ExtraReader1.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        ChartBinder.SetText(Section5ExtraField2.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section5ExtraReader2.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
        ' All section output uses the same round-then-format chain with the integer at index 2, so
        ' changing that entry changes the rounding of every value this method displays.
        LabelWriter.SetText(Section5ResultLabel.GetControl(Me), NumberFormatter.Format(SingletonHolder464.Round(Section5ResultReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetDocument())), DataTables.GetInt(2))))
    End Sub
End Class
