' Copies the state of the options form's controls into the settings objects kept for the active
' Rhino document, then can rebuild and boolean-cut stored geometry and refresh the document.
' ApplySettings runs from top to bottom. First come many independent check-box branches, each
' writing one of two table-derived booleans through a setter, and some also enable a command-panel
' item. Text fields are then converted into numeric settings, and a four-field scale block can end
' the whole method early with a message. A run that gets past that block re-adds stored objects,
' builds a mesh or SubD, runs up to three cuts per shape, refreshes views, writes a status entry
' and releases the form.
#Region "Imports"

Imports BrariRex.BrariRex
Imports Rhino ' Rhino Library
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

Imports System.Object
Imports System.Math

#End Region

Partial Public Class OptionsForm
    Inherits Form

    ''' <summary>
    ''' Neither sender nor e is read, so any event with this signature can call the handler and get
    ''' the same result.
    ''' </summary>
    Private Sub ApplySettings(sender As Object, e As EventArgs)

        ' The four locals hold the document settings, Insert, Bottom and Last objects for the
        ' active document. Many later lines call the same getters again with the active document
        ' instead of using these locals, so a change to how the document is chosen has to cover
        ' both forms.
        Dim _doc As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument())
        Dim rsets As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument())
        Dim sets As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetActiveDocument())
        Dim others As Last = SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument())

        ' Every check box below follows this pattern. The checked branch passes the comparison
        ' built from table entry 2 and the unchecked branch passes the one built from entry 0, so
        ' each flag is written on every run and is never left at its earlier value.
        If CheckedStateHelper.IsChecked(XCplaneOption.Find(Me)) Then
            XCplaneSetter.Apply(_doc, DataTables.GetInt(2) <> 0)
        Else
            XCplaneSetter.Apply(_doc, DataTables.GetInt(0) <> 0)
            ' The six related values on the Last settings are set to Nothing only when this box is
            ' unchecked. Checking the box again does not restore them in this method.
            XCplaneValue1Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), Nothing)
            XCplaneValue2Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), Nothing)
            XCplaneValue3Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), Nothing)
            XCplaneValue4Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), Nothing)
            XCplaneValue5Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), Nothing)
            XCplaneValue6Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), Nothing)
        End If

        ' The XYCplane, ZCplane and XScplane flags are written to the Last settings, while the
        ' XCplane flag above goes to the document settings object.
        If CheckedStateHelper.IsChecked(XYCplaneOption.Find(Me)) Then
            XYCplaneSetter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            XYCplaneSetter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(ZCplaneOption.Find(Me)) Then
            ZCplaneSetter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            ZCplaneSetter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(XScplaneOption.Find(Me)) Then
            XScplaneSetter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            XScplaneSetter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(YScplaneOption.Find(Me)) Then
            ' The YScplane and ZScplane flags target the Bottom settings rather than Last, fetched
            ' again through the Bottom getter on each call.
            YScplaneSetter.Apply(SingletonHolder535.GetBottom(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            YScplaneSetter.Apply(SingletonHolder535.GetBottom(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(ZScplaneOption.Find(Me)) Then
            ZScplaneSetter.Apply(SingletonHolder535.GetBottom(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            ZScplaneSetter.Apply(SingletonHolder535.GetBottom(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(FeatureAOption.Find(Me)) Then
            ' Each feature switch writes the setting and then sets the enabled state of the
            ' matching command-panel item with the same boolean, so the panel item follows the
            ' setting. The panel is looked up from the active document on every call.
            FeatureASetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
            EnabledSetter.SetEnabled(FeatureAItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(2) <> 0)
        Else
            FeatureASetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
            EnabledSetter.SetEnabled(FeatureAItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(0) <> 0)
        End If

        ' ControlLocatorC drives LastFlag1 here, so the control and setter names do not pair by
        ' name. This line is the only link between that box and that flag.
        If CheckedStateHelper.IsChecked(ControlLocatorC.Find(Me)) Then
            LastFlag1Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag1Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag2Option.Find(Me)) Then
            LastFlag2Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag2Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        ' The field text is converted to an integer, wrapped as a Decimal and rounded with the
        ' digit count given by table entry 0. The result is converted with ScaleValueConverter and
        ' written into the Insert settings.
        RegistryWriter.Write(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument()), ScaleValueConverter.Convert(DecimalRounder.Round(New Decimal(IntegerConverter.ToInteger(ControlValueReader.ReadText(ControlLocatorA.Find(Me)))), DataTables.GetInt(0))))

        ' The stored value is read back, and if it is below table double 21 it is overwritten with
        ' table double 222. The replacement comes from a different entry than the threshold, so a
        ' low input is replaced wholesale rather than clamped to the threshold.
        If ValueConverter.ReadValue(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument())) < DataTables.GetDouble(21) Then
            RegistryWriter.Write(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument()), DataTables.GetDouble(222))
        End If

        ' The pattern scale uses the same text-to-integer-to-rounded-Decimal chain as the Insert
        ' value. It is converted with PatternScaleConverter and written to Last, and no
        ' lower-bound check follows it.
        PatternScaleSetter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), PatternScaleConverter.Convert(DecimalRounder.Round(New Decimal(IntegerConverter.ToInteger(ControlValueReader.ReadText(PatternScaleText.Find(Me)))), DataTables.GetInt(0))))

        ' The LastValue and InsertValue fields pass their raw text through ValueConverter2 without
        ' the integer and rounding steps used above.
        LastValueSetter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), ValueConverter2.Convert(ControlValueReader.ReadText(LastValueText.Find(Me))))

        InsertValueSetter.Apply(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument()), ValueConverter2.Convert(ControlValueReader.ReadText(InsertValueText.Find(Me))))

        ' The unit options are tested in order and only the first selected one writes, using table
        ' doubles 13, 21, 1 and 58 respectively. If none is selected, UnitValueSetter is not
        ' called and the Last settings keep their earlier unit value.
        If ControlChecker.IsSelected(UnitOptionA.Find(Me)) Then
            UnitValueSetter.Apply(others, DataTables.GetDouble(13))
        ElseIf ControlChecker.IsSelected(UnitOptionB.Find(Me)) Then
            UnitValueSetter.Apply(others, DataTables.GetDouble(21))
        ElseIf ControlChecker.IsSelected(UnitOptionC.Find(Me)) Then
            UnitValueSetter.Apply(others, DataTables.GetDouble(1))
        ElseIf ControlChecker.IsSelected(UnitOptionD.Find(Me)) Then
            UnitValueSetter.Apply(others, DataTables.GetDouble(58))
        End If

        ' CurveMover and ParameterWriter are called only with the boolean derived from
        ' ControlLocatorB and ControlLocatorD, in the same way as the plain flags.
        If CheckedStateHelper.IsChecked(ControlLocatorB.Find(Me)) Then
            CurveMover.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            CurveMover.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(ControlLocatorD.Find(Me)) Then
            ParameterWriter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            ParameterWriter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag3Option.Find(Me)) Then
            LastFlag3Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag3Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag4Option.Find(Me)) Then
            LastFlag4Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag4Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        ' The curve mode writes a table double to the Bottom settings rather than a boolean: entry
        ' 21 when checked and entry 13 when not.
        If CheckedStateHelper.IsChecked(CurveModeOption.Find(Me)) Then
            CurveSetter.Apply(sets, DataTables.GetDouble(21))
        Else
            CurveSetter.Apply(sets, DataTables.GetDouble(13))
        End If

        If CheckedStateHelper.IsChecked(ControlLocatorE.Find(Me)) Then
            BottomFlag1Setter.Apply(sets, DataTables.GetInt(2) <> 0)
        Else
            BottomFlag1Setter.Apply(sets, DataTables.GetInt(0) <> 0)
        End If

        ' The Bottom value passes the field text through ValueConverter2 and writes it to the
        ' Bottom object held in the sets local.
        BottomValueSetter.Apply(sets, ValueConverter2.Convert(ControlValueReader.ReadText(ControlLocatorF.Find(Me))))

        If CheckedStateHelper.IsChecked(BottomFlag2Option.Find(Me)) Then
            BottomFlag2Setter.Apply(sets, DataTables.GetInt(2) <> 0)
        Else
            BottomFlag2Setter.Apply(sets, DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(BottomFlag3Option.Find(Me)) Then
            BottomFlag3Setter.Apply(sets, DataTables.GetInt(2) <> 0)
        Else
            BottomFlag3Setter.Apply(sets, DataTables.GetInt(0) <> 0)
        End If

        ' CurveOptionSetter runs only inside the checked branch, and only when the 1/0 form of
        ' CurveOptionState equals table entry 0. Clearing the curve flag therefore never touches
        ' the curve option value.
        If CheckedStateHelper.IsChecked(CurveFlagOption.Find(Me)) Then
            CurveFlagSetter.Apply(sets, DataTables.GetInt(2) <> 0)
            If If(CurveOptionState.Read(Me), 1, 0) = DataTables.GetInt(0) Then
                CurveOptionSetter.Apply(sets, DataTables.GetDouble(9))
            End If
        Else
            CurveFlagSetter.Apply(sets, DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag5Option.Find(Me)) Then
            LastFlag5Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag5Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag6Option.Find(Me)) Then
            LastFlag6Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag6Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag7Option.Find(Me)) Then
            LastFlag7Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag7Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag8Option.Find(Me)) Then
            LastFlag8Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag8Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag9Option.Find(Me)) Then
            LastFlag9Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag9Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag10Option.Find(Me)) Then
            LastFlag10Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag10Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        ' Document flags go to the _doc object fetched once at the start, while the Last flags
        ' fetch their object again on each call.
        If CheckedStateHelper.IsChecked(DocumentFlag1Option.Find(Me)) Then
            DocumentFlag1Setter.Apply(_doc, DataTables.GetInt(2) <> 0)
        Else
            DocumentFlag1Setter.Apply(_doc, DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(DocumentFlag2Option.Find(Me)) Then
            DocumentFlag2Setter.Apply(_doc, DataTables.GetInt(2) <> 0)
        Else
            DocumentFlag2Setter.Apply(_doc, DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(DocumentFlag3Option.Find(Me)) Then
            DocumentFlag3Setter.Apply(_doc, DataTables.GetInt(2) <> 0)
        Else
            DocumentFlag3Setter.Apply(_doc, DataTables.GetInt(0) <> 0)
        End If

        ' Feature B repeats the setting-plus-panel pattern used for feature A, with its own panel
        ' item.
        If CheckedStateHelper.IsChecked(FeatureBOption.Find(Me)) Then
            FeatureBSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
            EnabledSetter.SetEnabled(FeatureBItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(2) <> 0)
        Else
            FeatureBSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
            EnabledSetter.SetEnabled(FeatureBItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(DocumentFlag4Option.Find(Me)) Then
            DocumentFlag4Setter.Apply(_doc, DataTables.GetInt(2) <> 0)
        Else
            DocumentFlag4Setter.Apply(_doc, DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(BottomFlag4Option.Find(Me)) Then
            ' This Bottom flag is written through SingletonHolder07 instead of a named setter,
            ' with the same checked/unchecked boolean choice as its neighbours.
            SingletonHolder07.Apply(sets, DataTables.GetInt(2) <> 0)
        Else
            SingletonHolder07.Apply(sets, DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(BottomFlag5Option.Find(Me)) Then
            BottomFlag5Setter.Apply(sets, DataTables.GetInt(2) <> 0)
        Else
            BottomFlag5Setter.Apply(sets, DataTables.GetInt(0) <> 0)
        End If

        ' This Insert flag uses the rsets local, while the Insert flags that follow fetch the
        ' object again through SingletonHolder457 with the active document.
        If CheckedStateHelper.IsChecked(FormControlLocator2.Find(Me)) Then
            InsertFlag1Setter.Apply(rsets, DataTables.GetInt(2) <> 0)
        Else
            InsertFlag1Setter.Apply(rsets, DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag11Option.Find(Me)) Then
            LastFlag11Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag11Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        ' The checked branch calls both CurveExtender2 and CurveWriter, but the unchecked branch
        ' calls only CurveExtender2. CurveWriter is therefore never given the entry-0 boolean in
        ' this method.
        If CheckedStateHelper.IsChecked(CurveExtendOption.Find(Me)) Then
            CurveExtender2.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
            CurveWriter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            CurveExtender2.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        ' As with the units, the first selected curve-parameter option wins, using table doubles
        ' 21, 1 and 5. With none selected, the stored parameter is left as it was.
        If ControlChecker.IsSelected(CurveParameterOptionA.Find(Me)) Then
            CurveParameterSetter.Apply(others, DataTables.GetDouble(21))
        ElseIf ControlChecker.IsSelected(CurveParameterOptionB.Find(Me)) Then
            CurveParameterSetter.Apply(others, DataTables.GetDouble(1))
        ElseIf ControlChecker.IsSelected(CurveParameterOptionC.Find(Me)) Then
            CurveParameterSetter.Apply(others, DataTables.GetDouble(5))
        End If

        If CheckedStateHelper.IsChecked(InsertFlag2Option.Find(Me)) Then
            InsertFlag2Setter.Apply(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            InsertFlag2Setter.Apply(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(InsertFlag3Option.Find(Me)) Then
            InsertFlag3Setter.Apply(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            InsertFlag3Setter.Apply(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(InsertFlag4Option.Find(Me)) Then
            InsertFlag4Setter.Apply(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            InsertFlag4Setter.Apply(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(ZScplaneOption.Find(Me)) Then
            ZScplaneSetter.Apply(SingletonHolder535.GetBottom(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            ZScplaneSetter.Apply(SingletonHolder535.GetBottom(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(DocumentFlag5Option.Find(Me)) Then
            DocumentFlag5Setter.Apply(_doc, DataTables.GetInt(2) <> 0)
        Else
            DocumentFlag5Setter.Apply(_doc, DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(LastFlag12Option.Find(Me)) Then
            LastFlag12Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
        Else
            LastFlag12Setter.Apply(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(DocumentFlag6Option.Find(Me)) Then
            DocumentFlag6Setter.Apply(_doc, DataTables.GetInt(2) <> 0)
        Else
            DocumentFlag6Setter.Apply(_doc, DataTables.GetInt(0) <> 0)
        End If

        ' Features C through G each repeat the write-plus-panel-enable pair, with a separate panel
        ' lookup per call.
        If CheckedStateHelper.IsChecked(FeatureCOption.Find(Me)) Then
            FeatureCSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
            EnabledSetter.SetEnabled(FeatureCItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(2) <> 0)
        Else
            FeatureCSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
            EnabledSetter.SetEnabled(FeatureCItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(FeatureDOption.Find(Me)) Then
            FeatureDSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
            EnabledSetter.SetEnabled(FeatureDItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(2) <> 0)
        Else
            FeatureDSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
            EnabledSetter.SetEnabled(FeatureDItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(FeatureEOption.Find(Me)) Then
            FeatureESetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
            EnabledSetter.SetEnabled(FeatureEItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(2) <> 0)
        Else
            FeatureESetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
            EnabledSetter.SetEnabled(FeatureEItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(FeatureFOption.Find(Me)) Then
            FeatureFSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
            EnabledSetter.SetEnabled(FeatureFItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(2) <> 0)
        Else
            FeatureFSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
            EnabledSetter.SetEnabled(FeatureFItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(0) <> 0)
        End If

        If CheckedStateHelper.IsChecked(FeatureGOption.Find(Me)) Then
            FeatureGSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(2) <> 0)
            EnabledSetter.SetEnabled(FeatureGItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(2) <> 0)
        Else
            FeatureGSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), DataTables.GetInt(0) <> 0)
            EnabledSetter.SetEnabled(FeatureGItem.Find(CommandPanelLookup.Find(SingletonHolder455.GetActiveDocument())), DataTables.GetInt(0) <> 0)
        End If

        ' This check writes only the entry-2 boolean, and the matching entry-0 write is in the
        ' Else of the validation block below. The flag is therefore set before the four scale
        ' fields are validated and stays set even when validation aborts.
        If ControlChecker.IsSelected(DocumentScaleOption.Find(Me)) Then
            DocumentScaleSetter.Apply(_doc, DataTables.GetInt(2) <> 0)
        End If

        Dim mD As RhinoDoc
        Dim attr4 As ObjectAttributes
        Dim breps As Brep() = Nothing
        Dim rhtocpln As Boolean, usescpln As Boolean
        ' Initialising a Double with Nothing gives 0.0 in Visual Basic, so each scale value starts
        ' at zero before its field is parsed.
        Dim scaleValue1 As Double = Nothing, scaleValue2 As Double = Nothing, scaleValue3 As Double = Nothing, scaleValue4 As Double = Nothing

        ' The four fields are checked one after another, and each must parse and lie within the
        ' inclusive range from table double 13 to table double 21. The first failure shows its own
        ' message and leaves with Exit Sub. Values already written for earlier fields and every
        ' setting above stay in effect, while the rebuild, cutting, refresh and form release are
        ' skipped.
        If ControlChecker.IsSelected(DocumentScaleOption.Find(Me)) Then

            ' The TryParse result is turned into 1 or 0 and compared with table entry 0 to detect
            ' a failed parse. On that path the value is never range-checked or written.
            If If(NumberParser.TryParse(ControlValueReader.ReadText(ScaleText1.Find(Me)), scaleValue1), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder478.Show(StringTable.GetString(88231), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(88067))
                Exit Sub
            End If

            ' Or evaluates both comparisons. A value equal to either bound passes, and only values
            ' strictly below entry 13 or above entry 21 are rejected; for example, text equal to
            ' the entry 21 value is accepted and written.
            If scaleValue1 < DataTables.GetDouble(13) Or scaleValue1 > DataTables.GetDouble(21) Then
                SingletonHolder478.Show(StringTable.GetString(88231), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(88067))
                Exit Sub
            End If

            ScaleXSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), scaleValue1)

            ' The second field has its own message string and is written through ScaleYSetter only
            ' after the first field has already been stored.
            If If(NumberParser.TryParse(ControlValueReader.ReadText(ScaleText2.Find(Me)), scaleValue2), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder478.Show(StringTable.GetString(88020), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(88067))
                Exit Sub
            End If

            If scaleValue2 < DataTables.GetDouble(13) Or scaleValue2 > DataTables.GetDouble(21) Then
                SingletonHolder478.Show(StringTable.GetString(88020), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(88067))
                Exit Sub
            End If

            ScaleYSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), scaleValue2)

            If If(NumberParser.TryParse(ControlValueReader.ReadText(ScaleText3.Find(Me)), scaleValue3), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder478.Show(StringTable.GetString(87829), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(88067))
                Exit Sub
            End If

            If scaleValue3 < DataTables.GetDouble(13) Or scaleValue3 > DataTables.GetDouble(21) Then
                SingletonHolder478.Show(StringTable.GetString(87829), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(88067))
                Exit Sub
            End If

            ' The third value is assigned directly to the InsertTransparency property of the
            ' document settings rather than through a setter, after the same parse and range
            ' checks.
            SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()).InsertTransparency = scaleValue3

            If If(NumberParser.TryParse(ControlValueReader.ReadText(ScaleText4.Find(Me)), scaleValue4), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder478.Show(StringTable.GetString(87713), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(88067))
                Exit Sub
            End If

            If scaleValue4 < DataTables.GetDouble(13) Or scaleValue4 > DataTables.GetDouble(21) Then
                SingletonHolder478.Show(StringTable.GetString(87713), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(88067))
                Exit Sub
            End If

            ' ScaleZSetter is reached only when all four fields have passed, so a completed block
            ' has written all four values.
            ScaleZSetter.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()), scaleValue4)

        Else

            ' When the document-scale option is not selected, the flag gets the entry-0 boolean
            ' and none of the four scale fields is read or checked.
            DocumentScaleSetter.Apply(_doc, DataTables.GetInt(0) <> 0)

        End If

        ' The document resolved here through ShapeLookup is passed to every later
        ' DocumentAccess2.GetObjects call in the rebuild and cut steps.
        mD = ShapeLookup.Resolve(SingletonHolder455.GetActiveDocument())

        ' The rebuild runs when the Last flag is set and the skip option's 1/0 state equals table
        ' entry 0. Because And is used rather than AndAlso, SkipRebuildOption.Read is evaluated
        ' even when the flag is clear.
        If FlagSettingsReader.IsSet(SingletonHolder456.GetLast(SingletonHolder455.GetActiveDocument())) And If(SkipRebuildOption.Read(Me), 1, 0) = DataTables.GetInt(0) Then
            ' The Insert settings are bound to the resolved document before the six stored ids are
            ' passed to ObjectAddOperator with the entry-2 boolean. Four of those ids come from
            ' Last and two from Insert.
            InsertDocumentBinder.Apply(SingletonHolder457.GetInsert(SingletonHolder455.GetActiveDocument()), mD)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), PrimaryObjectIdA.Read(others), DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), PrimaryObjectIdB.Read(others), DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), SecondaryObjectIdA.Read(others), DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), SecondaryObjectIdB.Read(others), DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), InsertObjectIdA.Read(rsets), DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), InsertObjectIdB.Read(rsets), DataTables.GetInt(2) <> 0)
            Dim attr1 As ObjectAttributes = New ObjectAttributes()
            ' The attributes come from DefaultAttributeSource for the document settings and are
            ' named with string entry 87772. The cut block below builds its attributes the same
            ' way, so objects from both paths carry that name.
            attr1 = CType(DefaultAttributeSource.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument())), ObjectAttributes)
            AttributeNameSetter.Apply(attr1, StringTable.GetString(87772))
            ' A mesh is built when the SubD check maps to table entry 0 or the override is set;
            ' otherwise a SubD is built. CurveClassifier then picks the C or D reader, and the id
            ' that is returned is stored back on Last through the matching setter.
            If If(SubDEnabledCheck.IsEnabled(others), 1, 0) = DataTables.GetInt(0) Or SubDOverride.IsSet(others) Then
                If If(CurveClassifier.IsAlternate(others), 1, 0) = DataTables.GetInt(0) Then
                    ObjectIdSetterC.Apply(others, MeshBuilder.Build(DocumentAccess2.GetObjects(mD), ShapeReaderC.Read(others), attr1))
                Else
                    ObjectIdSetterC.Apply(others, MeshBuilder.Build(DocumentAccess2.GetObjects(mD), ShapeReaderD.Read(others), attr1))
                End If
            Else
                If If(CurveClassifier.IsAlternate(others), 1, 0) = DataTables.GetInt(0) Then
                    SubDObjectIdSetter.Apply(others, SubDBuilder.Build(DocumentAccess2.GetObjects(mD), SubDReaderC.Read(others), attr1))
                Else
                    SubDObjectIdSetter.Apply(others, SubDBuilder.Build(DocumentAccess2.GetObjects(mD), SubDReaderD.Read(others), attr1))
                End If
            End If
        End If

        ' attr4 is built whether or not any cut runs, from the same source and with the same name
        ' as the rebuild attributes.
        attr4 = New ObjectAttributes()
        attr4 = CType(DefaultAttributeSource.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument())), ObjectAttributes)
        AttributeNameSetter.Apply(attr4, StringTable.GetString(87772))

        ' Both cut switches start each run at the entry-0 boolean and move to the entry-2 boolean
        ' only when their condition below holds. rhtocpln gates the cut with the first cutter, and
        ' usescpln gates the cuts with the second and third cutters.
        rhtocpln = DataTables.GetInt(0) <> 0
        usescpln = DataTables.GetInt(0) <> 0

        ' And evaluates FirstCutOption.Read even when CurveMeasurer is inactive, and the
        ' second-cut check behaves the same way with SecondCutOption.
        If CurveMeasurer.IsActive(others) And If(FirstCutOption.Read(Me), 1, 0) = DataTables.GetInt(0) Then
            rhtocpln = DataTables.GetInt(2) <> 0
        End If

        If CurveCheck.IsActive(others) And If(SecondCutOption.Read(Me), 1, 0) = DataTables.GetInt(0) Then
            usescpln = DataTables.GetInt(2) <> 0
        End If

        ' Cutting runs only when CurveMeasurer reports active. It then picks one of eight branches
        ' by splitting on SubDEnabledCheck, then FlagSettingsReader, then CurveClassifier. Every
        ' branch does up to three BooleanCutter.Cut calls with table double 16 as the third
        ' argument, a write-back after each, the re-adding of stored ids and the building of a
        ' mesh whose id is stored on Last.
        If CurveMeasurer.IsActive(others) Then
            If If(SubDEnabledCheck.IsEnabled(others), 1, 0) = DataTables.GetInt(0) Then
                If If(FlagSettingsReader.IsSet(others), 1, 0) = DataTables.GetInt(0) Then
                    If If(CurveClassifier.IsAlternate(others), 1, 0) = DataTables.GetInt(0) Then
                        ' Each cut reads the shape again through its reader instead of reusing
                        ' breps. Because breps is never reset, the write after a skipped cut runs
                        ' with whatever array an earlier step left. Only the element indexed by
                        ' table entry 0 is converted and written back, so an empty non-null result
                        ' would make that index fail.
                        If rhtocpln And SingletonSlot190.GetCutter(others) IsNot Nothing And SingletonSlot190.GetCutter(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderA.Read(others), SingletonSlot190.GetCutter(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterA.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And SecondCutterReader.Read(others) IsNot Nothing And SecondCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderA.Read(others), SecondCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterA.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And ThirdCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderA.Read(others), ThirdCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterA.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        ' Under this SubD split, all four branches re-add both the primary and
                        ' secondary ids before building the mesh from the shape just written.
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), PrimaryObjectIdA.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), SecondaryObjectIdA.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectIdSetterA.Apply(others, MeshBuilder.Build(DocumentAccess2.GetObjects(mD), ShapeReaderA.Read(others), attr4))
                    Else
                        ' Branch B mirrors branch A with ShapeReaderB, ShapeWriterB and the B id
                        ' accessors. The sibling branches differ only in which reader, writer and
                        ' accessors they use.
                        If rhtocpln And SingletonSlot190.GetCutter(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderB.Read(others), SingletonSlot190.GetCutter(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterB.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And SecondCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderB.Read(others), SecondCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterB.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And ThirdCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderB.Read(others), ThirdCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterB.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), PrimaryObjectIdB.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), SecondaryObjectIdB.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectIdSetterB.Apply(others, MeshBuilder.Build(DocumentAccess2.GetObjects(mD), ShapeReaderB.Read(others), attr4))
                    End If
                Else
                    ' Under this split the C and D branches pair ShapeReaderC and ShapeReaderD
                    ' with PrimaryObjectIdC and PrimaryObjectIdD. The rebuild block above instead
                    ' paired those readers with the A and B id accessors.
                    If If(CurveClassifier.IsAlternate(others), 1, 0) = DataTables.GetInt(0) Then
                        If rhtocpln And SingletonSlot190.GetCutter(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderC.Read(others), SingletonSlot190.GetCutter(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterC.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And SecondCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderC.Read(others), SecondCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterC.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And ThirdCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderC.Read(others), ThirdCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterC.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), PrimaryObjectIdC.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), SecondaryObjectIdC.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectIdSetterC.Apply(others, MeshBuilder.Build(DocumentAccess2.GetObjects(mD), ShapeReaderC.Read(others), attr4))
                    Else
                        If rhtocpln And SingletonSlot190.GetCutter(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderD.Read(others), SingletonSlot190.GetCutter(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterD.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And SecondCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderD.Read(others), SecondCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterD.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And ThirdCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(ShapeReaderD.Read(others), ThirdCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then ShapeWriterD.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), PrimaryObjectIdD.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), SecondaryObjectIdD.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectIdSetterD.Apply(others, MeshBuilder.Build(DocumentAccess2.GetObjects(mD), ShapeReaderD.Read(others), attr4))
                    End If
                End If
            Else
                If If(FlagSettingsReader.IsSet(others), 1, 0) = DataTables.GetInt(0) Then
                    If If(CurveClassifier.IsAlternate(others), 1, 0) = DataTables.GetInt(0) Then
                        ' In the SubD branches, each SubD is converted with SubDShapeConverter
                        ' before every cut and the result is written back through the SubD writer.
                        ' The mesh is then built from MeshReaderA rather than from the shape that
                        ' was cut.
                        If rhtocpln And SingletonSlot190.GetCutter(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderA.Read(others)), SingletonSlot190.GetCutter(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SubDWriterA.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And SecondCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderA.Read(others)), SecondCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SubDWriterA.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And ThirdCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderA.Read(others)), ThirdCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SubDWriterA.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), SecondaryObjectIdA.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectIdSetterA.Apply(others, MeshBuilder.Build(DocumentAccess2.GetObjects(mD), MeshReaderA.Read(others), attr4))
                    Else
                        If rhtocpln And SingletonSlot190.GetCutter(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderB.Read(others)), SingletonSlot190.GetCutter(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SubDWriterB.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And SecondCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderB.Read(others)), SecondCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SubDWriterB.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And ThirdCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderB.Read(others)), ThirdCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SubDWriterB.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), SecondaryObjectIdB.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectIdSetterB.Apply(others, MeshBuilder.Build(DocumentAccess2.GetObjects(mD), MeshReaderB.Read(others), attr4))
                    End If
                Else
                    If If(CurveClassifier.IsAlternate(others), 1, 0) = DataTables.GetInt(0) Then
                        If rhtocpln And SingletonSlot190.GetCutter(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderC.Read(others)), SingletonSlot190.GetCutter(others), DataTables.GetDouble(16))
                        ' The C and D SubD branches write back through SingletonSlot191 and
                        ' SingletonSlot194, and read their mesh source through SingletonSlot192
                        ' and SingletonSlot195.
                        If breps IsNot Nothing Then SingletonSlot191.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And SecondCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderC.Read(others)), SecondCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SingletonSlot191.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And ThirdCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderC.Read(others)), ThirdCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SingletonSlot191.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), SecondaryObjectIdC.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectIdSetterC.Apply(others, MeshBuilder.Build(DocumentAccess2.GetObjects(mD), SingletonSlot192.Read(others), attr4))
                    Else
                        If rhtocpln And SingletonSlot190.GetCutter(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderD.Read(others)), SingletonSlot190.GetCutter(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SingletonSlot194.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And SecondCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderD.Read(others)), SecondCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SingletonSlot194.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        If usescpln And ThirdCutterReader.Read(others) IsNot Nothing Then breps = BooleanCutter.Cut(SubDShapeConverter.Convert(SubDReaderD.Read(others)), ThirdCutterReader.Read(others), DataTables.GetDouble(16))
                        If breps IsNot Nothing Then SingletonSlot194.Apply(others, BrepResultConverter.Convert(breps(DataTables.GetInt(0))))
                        ' The SubD branches re-add only the secondary id, and the primary id of
                        ' that variant is not passed to ObjectAddOperator.
                        ObjectAddOperator.Apply(DocumentAccess2.GetObjects(mD), SecondaryObjectIdD.Read(others), DataTables.GetInt(2) <> 0)
                        ObjectIdSetterD.Apply(others, MeshBuilder.Build(DocumentAccess2.GetObjects(mD), SingletonSlot195.Read(others), attr4))
                    End If
                End If
            End If
        End If

        ' These closing steps run only when no scale field aborted the method. SingletonHolder534
        ' receives the entry-0 boolean for the active document, the views are refreshed, and
        ' SingletonHolder572 is applied to what SingletonHolder531 finds in the resolved document.
        SingletonHolder534.Apply(SingletonHolder455.GetActiveDocument(), DataTables.GetInt(0) <> 0)
        ViewRefresher.Refresh(SingletonHolder455.GetActiveDocument())
        SingletonHolder572.Apply(SingletonHolder531.Find(ShapeLookup.Resolve(SingletonHolder455.GetActiveDocument())))
        ' The status entry combines string 87561 with the DocumentStateChecker result for the view
        ' mode taken from the document settings.
        StatusWriter.Write(ByteSource.GetSource(SingletonHolder455.GetActiveDocument()), StringTable.GetString(87561), DocumentStateChecker.Check(ViewModeSource.GetMode(SingletonHolder476.GetSettings(SingletonHolder455.GetActiveDocument()))))
        ' The form is released last, after all settings and geometry writes. Any earlier Exit Sub
        ' skips this call and leaves the form held.
        InstanceHolder069.Release(Me)

    End Sub

End Class
