' Fills two selection lists on the form from the mode text in ParentAccessor's control, then turns
' the chosen mode, size and slot texts into values written to the object
' SingletonHolder456.GetLast returns for SingletonHolder455's instance. The same values are also
' shown in four chart controls. The two handlers share no fields; they pass data only through the
' texts of the ParentAccessor, ChartSeriesHost and ChildAccessor controls. RefreshChartSeries
' rebuilds the ChartSeriesHost and ChildAccessor lists and sets their default texts, which
' ApplyPlotValues later reads back. ApplyPlotValues converts the size text with a mode-specific
' formula and maps the slot text to a flag. It then either looks up the displayed values in four
' tables it builds on each call or computes them linearly from the size, and ends with
' SingletonHolder06.Invoke on the form.
Partial Friend NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Rebuilds both lists from scratch on every call and then picks default texts. The mode text
    ''' is compared twice, once to choose ChildAccessor's entries and once to choose
    ''' ChartSeriesHost's numeric range and both defaults.
    ''' </summary>
    Private Sub RefreshChartSeries(sender As Object, e As EventArgs)
        ' Clearing first keeps entries from piling up when this runs again for the same or another
        ' mode.
        SingletonHolder59.ClearItems(SeriesCollectionReader.GetItems(ChartSeriesHost.GetControl(Me)))
        SingletonHolder59.ClearItems(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)))
        ' StringTable entry 76748 goes into both lists before anything else, so each list holds at
        ' least one item even for a mode that matches no branch below.
        SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChartSeriesHost.GetControl(Me)), StringTable.GetString(76748))
        SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76748))
        ' Modes 76752, 76582 and 76607 get one set of thirteen ChildAccessor entries. A mode
        ' counts as matched when CompareStrings returns DataTables.GetInt(0), the same table value
        ' whose test against zero also supplies the third argument. VB's Or is not
        ' short-circuiting, so every GetText and CompareStrings call in the condition runs even
        ' after an earlier one matches.
        If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76752), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76582), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76607), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76550))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76571))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76567))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76642))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76640))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76646))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76644))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76664))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76668))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76659))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76663))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76616))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76610))
        ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76632), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76462), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76567))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76642))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76640))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76646))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76644))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76664))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76474))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76472))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76478))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76476))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76466))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76464))
            SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChildAccessor.GetControl(Me)), StringTable.GetString(76470))
        End If
        ' Modes 76752, 76582 and 76632 run the range up to DataTables.GetDouble(183), modes 76607
        ' and 76462 up to GetDouble(138), and mode 76431 uses its own start and limit. Every
        ' branch steps by GetDouble(28).
        If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76752), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            Dim size As Double = DataTables.GetDouble(21)
            ' Do...Loop While tests after the add, so the start value is always listed even if it
            ' already exceeds the limit. Each later value is the previous one plus the step, added
            ' while it stays at or below the limit. With hypothetical values of start 1, step 0.5
            ' and limit 2, the list would get 1, 1.5 and 2. The loop ends only once size passes
            ' the limit, so it needs a positive step.
            Do
                SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChartSeriesHost.GetControl(Me)), NumberFormatter.FormatValue(size))
                size += DataTables.GetDouble(28)
            Loop While size <= DataTables.GetDouble(183)
            ' The ChildAccessor default, 76644 here, is one of the entries the first pass added
            ' for this mode's group. The host default is a fixed StringTable entry, not a value
            ' computed from the range just listed.
            SingletonHolder62.SetText(ChartSeriesHost.GetControl(Me), StringTable.GetString(76468))
            SingletonHolder62.SetText(ChildAccessor.GetControl(Me), StringTable.GetString(76644))
        ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76582), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            Dim size As Double = DataTables.GetDouble(21)
            Do
                SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChartSeriesHost.GetControl(Me)), NumberFormatter.FormatValue(size))
                size += DataTables.GetDouble(28)
            Loop While size <= DataTables.GetDouble(183)
            SingletonHolder62.SetText(ChartSeriesHost.GetControl(Me), StringTable.GetString(76427))
            ' 76640 also belongs to the first group's entries, so the default names an item that
            ' is present in the list.
            SingletonHolder62.SetText(ChildAccessor.GetControl(Me), StringTable.GetString(76640))
        ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76607), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            Dim size As Double = DataTables.GetDouble(21)
            Do
                SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChartSeriesHost.GetControl(Me)), NumberFormatter.FormatValue(size))
                size += DataTables.GetDouble(28)
            Loop While size <= DataTables.GetDouble(138)
            SingletonHolder62.SetText(ChartSeriesHost.GetControl(Me), StringTable.GetString(76425))
            SingletonHolder62.SetText(ChildAccessor.GetControl(Me), StringTable.GetString(76644))
        ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76632), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            Dim size As Double = DataTables.GetDouble(21)
            Do
                SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChartSeriesHost.GetControl(Me)), NumberFormatter.FormatValue(size))
                size += DataTables.GetDouble(28)
            Loop While size <= DataTables.GetDouble(183)
            SingletonHolder62.SetText(ChartSeriesHost.GetControl(Me), StringTable.GetString(76468))
            ' Modes 76632 and 76462 default ChildAccessor to 76474, which only the second group's
            ' entries contain.
            SingletonHolder62.SetText(ChildAccessor.GetControl(Me), StringTable.GetString(76474))
        ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76462), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            Dim size As Double = DataTables.GetDouble(21)
            Do
                SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChartSeriesHost.GetControl(Me)), NumberFormatter.FormatValue(size))
                size += DataTables.GetDouble(28)
            Loop While size <= DataTables.GetDouble(138)
            SingletonHolder62.SetText(ChartSeriesHost.GetControl(Me), StringTable.GetString(76427))
            SingletonHolder62.SetText(ChildAccessor.GetControl(Me), StringTable.GetString(76474))
        ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76431), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            ' Mode 76431 is the only one with a different start, GetDouble(23), and a different
            ' limit, GetDouble(62).
            Dim size As Double = DataTables.GetDouble(23)
            Do
                SingletonHolder60.AddItem(SeriesCollectionReader.GetItems(ChartSeriesHost.GetControl(Me)), NumberFormatter.FormatValue(size))
                size += DataTables.GetDouble(28)
            Loop While size <= DataTables.GetDouble(62)
            SingletonHolder62.SetText(ChartSeriesHost.GetControl(Me), StringTable.GetString(76443))
            ' This mode added no group entries to ChildAccessor's list, so its text is set to an
            ' empty string rather than to an entry.
            SingletonHolder62.SetText(ChildAccessor.GetControl(Me), "")
        ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76446), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            ' Mode 76446 adds no numeric range, and both controls get the common first entry 76748
            ' as their text. Any mode not named in this chain leaves both lists with just that
            ' entry and sets neither text.
            SingletonHolder62.SetText(ChartSeriesHost.GetControl(Me), StringTable.GetString(76748))
            SingletonHolder62.SetText(ChildAccessor.GetControl(Me), StringTable.GetString(76748))
        End If
    End Sub

    ''' <summary>
    ''' Works through four stages against one target: convert the size text, map the slot text to a
    ''' flag, fill the four chart controls, then call SingletonHolder06.Invoke. The mode text is
    ''' read from ParentAccessor's control and compared again at each stage rather than stored once.
    ''' </summary>
    Private Sub ApplyPlotValues(sender As Object, e As EventArgs)
        ' Every exception is caught and its message shown. If a step fails partway, for example a size text
        ' that will not convert, any values already written stay on the target. The later steps,
        ' including the final Invoke, do not run.
        Try
            ' The target is fetched once, and every write below goes to it. IndexResolver and
            ' CountResolver later read it after those writes.
            Dim target As Global.BrariRex.Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
            ' Mode 76200 writes -1 through ItemWriter and returns at once. No flag is written, the
            ' chart controls keep their old texts, and SingletonHolder06.Invoke is not called.
            If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76200), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                ItemWriter.Write(target, -1)
                Return
            End If
            If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76216), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                ' The number in ChartSeriesHost's text is scaled by GetDouble(1), shifted by a
                ' mode offset, rounded by RoundValue and cast with CInt. Modes 76216, 76174 and
                ' 76267 add GetDouble(184), 185 and 183, mode 76191 subtracts GetDouble(1), and
                ' mode 76256 adds nothing. With hypothetical values of text 2.5, scale 10 and
                ' offset 3, the write is CInt(RoundValue(28)). A result outside Integer range
                ' makes CInt throw an OverflowException, which the catch handles.
                ItemWriter.Write(target, CInt(SingletonHolder465.RoundValue(ValueConverter2.ToDouble(SingletonHolder61.GetText(ChartSeriesHost.GetControl(Me))) * DataTables.GetDouble(1) + DataTables.GetDouble(184))))
            ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76174), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                ItemWriter.Write(target, CInt(SingletonHolder465.RoundValue(ValueConverter2.ToDouble(SingletonHolder61.GetText(ChartSeriesHost.GetControl(Me))) * DataTables.GetDouble(1) + DataTables.GetDouble(185))))
            ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76191), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                ItemWriter.Write(target, CInt(SingletonHolder465.RoundValue(ValueConverter2.ToDouble(SingletonHolder61.GetText(ChartSeriesHost.GetControl(Me))) * DataTables.GetDouble(1) - DataTables.GetDouble(1))))
            ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76267), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                ItemWriter.Write(target, CInt(SingletonHolder465.RoundValue(ValueConverter2.ToDouble(SingletonHolder61.GetText(ChartSeriesHost.GetControl(Me))) * DataTables.GetDouble(1) + DataTables.GetDouble(183))))
            ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76256), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                ItemWriter.Write(target, CInt(SingletonHolder465.RoundValue(ValueConverter2.ToDouble(SingletonHolder61.GetText(ChartSeriesHost.GetControl(Me))) * DataTables.GetDouble(1))))
            ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76284), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                ' Mode 76284 uses the inverse form: it subtracts GetDouble(186) from the size and
                ' divides by GetDouble(187) before rounding. A mode matching none of these
                ' branches writes no size but still runs the later stages.
                ItemWriter.Write(target, CInt(SingletonHolder465.RoundValue((ValueConverter2.ToDouble(SingletonHolder61.GetText(ChartSeriesHost.GetControl(Me))) - DataTables.GetDouble(186)) / DataTables.GetDouble(187))))
            End If
            ' Slot-flag mapping for modes 76216, 76174 and 76191. Each line is a separate If, not
            ' ElseIf, so every comparison runs, and the ChildAccessor text picks the table integer
            ' SlotFlagWriter writes. If the text matches none of them, for example when it is
            ' empty, no flag is written and the target keeps the flag it had.
            If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76216), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76174), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76191), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76232), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(0))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76229), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(2))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76068), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(4))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76091), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(1))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76039), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(5))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76037), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(6))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76059), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(7))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76057), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(14))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76063), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(9))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76145), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(23))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(75947), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(11))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(75948), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(24))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(75942), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(8))
            ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76267), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76256), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76068), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(0))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76091), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(2))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76039), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(4))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76037), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(1))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76059), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(5))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(76057), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(6))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(75961), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(7))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(75915), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(14))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(75913), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(9))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(75919), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(23))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(75917), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(11))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(75907), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(24))
                If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ChildAccessor.GetControl(Me)), StringTable.GetString(75905), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then SlotFlagWriter.Write(target, DataTables.GetInt(8))
            ElseIf SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76284), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                ' Mode 76284 always writes flag GetInt(6) without looking at ChildAccessor's text.
                SlotFlagWriter.Write(target, DataTables.GetInt(6))
            End If
            ' Every mode except 76284 takes the table path, including a mode that matched no
            ' earlier branch.
            If SingletonHolder574.CompareStrings(SingletonHolder61.GetText(ParentAccessor.GetControl(Me)), StringTable.GetString(76284), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Then
                ' The four tables are local and rebuilt from DataTables constants on every call,
                ' so nothing carries over between calls. They stay parallel: row r, column c in
                ' each comes from the same pass of the inner loop.
                Dim firstTable As List(Of List(Of Double)) = MatrixFactory.Create()
                Dim secondTable As List(Of List(Of Double)) = MatrixFactory.Create()
                Dim thirdTable As List(Of List(Of Double)) = MatrixFactory.Create()
                Dim fourthTable As List(Of List(Of Double)) = MatrixFactory.Create()
                ' Rows run from DataTables.GetInt(0) to DataTables.GetInt(59), and columns run to
                ' DataTables.GetInt(8). The values IndexResolver and CountResolver give must lie
                ' inside these ranges, or the lookup throws and the catch below shows the error and
                ' skips the display.
                Dim rowIndex As Integer = DataTables.GetInt(0)
                Do
                    Dim firstRow As List(Of Double) = DoubleListFactory.Create()
                    Dim secondRow As List(Of Double) = DoubleListFactory.Create()
                    Dim thirdRow As List(Of Double) = DoubleListFactory.Create()
                    Dim fourthRow As List(Of Double) = DoubleListFactory.Create()
                    Dim columnIndex As Integer = DataTables.GetInt(0)
                    Do
                        ' The first table depends only on the row, GetDouble(122) plus
                        ' GetDouble(123) per row step, so every column of a row holds the same
                        ' value.
                        Dim firstValue As Double = DataTables.GetDouble(122) + DataTables.GetDouble(123) * rowIndex
                        VectorAppender.Append(firstRow, SingletonHolder464.RoundTo(firstValue, DataTables.GetInt(2)))
                        Dim secondValue As Double
                        If columnIndex = DataTables.GetInt(0) Then
                            ' Column zero starts the row at GetDouble(124) plus GetDouble(125) per
                            ' row. With a hypothetical start of 10 and a column step of 0.5, the
                            ' row runs 10, 10.5, 11 and so on.
                            secondValue = DataTables.GetDouble(124) + DataTables.GetDouble(125) * rowIndex
                        Else
                            ' Each later column adds GetDouble(126) to the entry one step back.
                            ' That entry is the stored, already rounded value, so rounding carries
                            ' forward along the row. Reading at columnIndex minus one step relies
                            ' on list positions matching columnIndex.
                            secondValue = ListItemReader.GetItem(secondRow, columnIndex - DataTables.GetInt(2)) + DataTables.GetDouble(126)
                        End If
                        VectorAppender.Append(secondRow, SingletonHolder464.RoundTo(secondValue, DataTables.GetInt(2)))
                        ' The third and fourth values use the unrounded secondValue, scaled by
                        ' GetDouble(127) over GetDouble(58) and shifted by GetDouble(128)
                        ' respectively, and are rounded only when appended.
                        Dim thirdValue As Double = secondValue / DataTables.GetDouble(58) * DataTables.GetDouble(127)
                        VectorAppender.Append(thirdRow, SingletonHolder464.RoundTo(thirdValue, DataTables.GetInt(2)))
                        Dim fourthValue As Double = secondValue + DataTables.GetDouble(128)
                        VectorAppender.Append(fourthRow, SingletonHolder464.RoundTo(fourthValue, DataTables.GetInt(2)))
                        columnIndex = columnIndex + DataTables.GetInt(2)
                    Loop While columnIndex <= DataTables.GetInt(8)
                    firstTable.Add(firstRow)
                    secondTable.Add(secondRow)
                    thirdTable.Add(thirdRow)
                    fourthTable.Add(fourthRow)
                    rowIndex = rowIndex + DataTables.GetInt(2)
                Loop While rowIndex <= DataTables.GetInt(59)
                ' The row comes from IndexResolver and the column from CountResolver, both
                ' resolved from the target after this call's writes. fourthTable feeds
                ' ShapeOffsetBinder, and thirdTable feeds FourthChartBinder.
                ChartBinder.SetText(FirstChartBinder.GetControl(Me), NumberFormatter.FormatValue(ListItemReader.GetItem(firstTable(IndexResolver.Resolve(target)), CountResolver.Resolve(target))))
                ChartBinder.SetText(SecondChartBinder.GetControl(Me), NumberFormatter.FormatValue(ListItemReader.GetItem(secondTable(IndexResolver.Resolve(target)), CountResolver.Resolve(target))))
                ChartBinder.SetText(ShapeOffsetBinder.GetControl(Me), NumberFormatter.FormatValue(ListItemReader.GetItem(fourthTable(IndexResolver.Resolve(target)), CountResolver.Resolve(target))))
                ChartBinder.SetText(FourthChartBinder.GetControl(Me), NumberFormatter.FormatValue(ListItemReader.GetItem(thirdTable(IndexResolver.Resolve(target)), CountResolver.Resolve(target))))
            Else
                ' Mode 76284 skips the tables. Each display is a base value plus (size minus
                ' GetDouble(135)) times a slope, using GetDouble(188) and 189 for the first
                ' control, 190 and 53 for the second, and 191 and 192 for the fourth.
                ChartBinder.SetText(FirstChartBinder.GetControl(Me), NumberFormatter.FormatValue(DataTables.GetDouble(188) + (ValueConverter2.ToDouble(SingletonHolder61.GetText(ChartSeriesHost.GetControl(Me))) - DataTables.GetDouble(135)) * DataTables.GetDouble(189)))
                ChartBinder.SetText(SecondChartBinder.GetControl(Me), NumberFormatter.FormatValue(DataTables.GetDouble(190) + (ValueConverter2.ToDouble(SingletonHolder61.GetText(ChartSeriesHost.GetControl(Me))) - DataTables.GetDouble(135)) * DataTables.GetDouble(53)))
                ' This value is read back from SecondChartBinder's text, so this line must follow
                ' the one above. GetDouble(100) is added to the number as formatted there, not to
                ' the unformatted result.
                ChartBinder.SetText(ShapeOffsetBinder.GetControl(Me), NumberFormatter.FormatValue(ValueConverter2.ToDouble(ControlValueReader.GetText(SecondChartBinder.GetControl(Me))) + DataTables.GetDouble(100)))
                ' Only this display is rounded with RoundTo before formatting.
                ChartBinder.SetText(FourthChartBinder.GetControl(Me), NumberFormatter.FormatValue(SingletonHolder464.RoundTo(DataTables.GetDouble(191) + (ValueConverter2.ToDouble(SingletonHolder61.GetText(ChartSeriesHost.GetControl(Me))) - DataTables.GetDouble(135)) * DataTables.GetDouble(192), DataTables.GetInt(2))))
            End If
            ' Reached only after every stage above has finished and all four display texts are
            ' set.
            SingletonHolder06.Invoke(Me)
        Catch ex As Exception
            ' Only the message is shown. The exception is not rethrown, so the event source never
            ' sees it.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
