' Copies the choices on a print preparation form into shared settings objects and fills the form
' from fixed constants. ApplyPrintSettings writes into the Insert object and the DocumentSettings
' object, both obtained through SingletonHolder455.GetInstance(), while SavePrintLayout,
' ResetPrintDefaults and LoadPrintOptions read or write the Last object from SingletonHolder456
' using the same instance. ApplyPrintSettings, SavePrintLayout and ValidatePrintInputs call
' ExitHandler.Execute on the active document before writing to CommandPrompt2. SaveKeepZ,
' Parameter2, Parameter3 and Parameter11 are stored as the entered number times NumericConstants
' 31 over 32, and ResetPrintDefaults divides them back for display, so stored values and text box
' values use different scales.
Partial Public Class PrintPrepForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes every boolean option in both directions, so an unchecked control clears a flag that
	''' an earlier call had set.
	''' </summary>
	Private Sub ApplyPrintSettings(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim f As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
		Dim i As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
		Dim ds As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetInstance())
		' Settings are applied only when SubDEnabledCheck reports Last as enabled or Insert has
		' PrintExternal set; otherwise a message is shown and nothing changes. VB's And does not
		' short-circuit, so both sides are evaluated every time.
		If (SubDEnabledCheck.IsEnabled(i) = False And f.PrintExternal = False) Then
			SingletonHolder478.ShowMessage(StringTable.GetString(94786), MsgBoxStyle.OkOnly, Nothing)
		Else

			' NotFixedDotSize and FixedDotSize come from two separate controls and are assigned
			' independently, so nothing here forces exactly one of them to be True.
			If ControlChecker.IsChecked(optNotFixedDotSize) Then
				f.NotFixedDotSize = True
			Else
				f.NotFixedDotSize = False
			End If

			If ControlChecker.IsChecked(optFixedDotSize) Then
				f.FixedDotSize = True
			Else
				f.FixedDotSize = False
			End If

			If CheckedStateHelper.IsChecked(optPrintHalfTonePattern) Then
				f.PrintHalfTonePattern = True
			Else
				f.PrintHalfTonePattern = False
			End If
			If CheckedStateHelper.IsChecked(optPrintHalfTonePatternNotChecked) Then
				f.PrintHalfTonePatternNotChecked = True
			Else
				f.PrintHalfTonePatternNotChecked = False
			End If
			' Both tone curve flags go to DocumentSettings; every other value in this method goes
			' to Insert.
			If CheckedStateHelper.IsChecked(optToneCurveManual) Then
				ds.ToneCurveManualActive = True
			Else
				ds.ToneCurveManualActive = False
			End If
			If CheckedStateHelper.IsChecked(optToneCurveManualNotChecked) Then
				ds.ToneCurveManualNotActive = True
			Else
				ds.ToneCurveManualNotActive = False
			End If
			' Three-way choice: the smooth option wins, then the sharp option, and any other
			' state, including neither being checked, gets the third string.
			If ControlChecker.IsChecked(optPrintPSmooth) Then
				f.PrintSharpness = StringTable.GetString(94714)
			ElseIf ControlChecker.IsChecked(optPrintPSharp) Then
				f.PrintSharpness = StringTable.GetString(94718)
			Else
				f.PrintSharpness = StringTable.GetString(94707)
			End If
			If CheckedStateHelper.IsChecked(optPrintPreviewWithFlash) Then
				f.PreviewWithFlash = True
			Else
				f.PreviewWithFlash = False
			End If

			If CheckedStateHelper.IsChecked(optInvertDriverSave) Then
				f.InvertDriverSave = True
			Else
				f.InvertDriverSave = False
			End If
			' Runs only when PrinterXSim is set; otherwise SaveKeepZ, XLineHeight and BrightMax
			' keep their previous values.
			If f.PrinterXSim Then
				' The form value is multiplied by constant 31 and divided by constant 32, the same
				' scale SavePrintLayout applies to Parameter2, Parameter3 and Parameter11.
				f.SaveKeepZ = ValueConverter2.ToDouble(ControlValueReader.GetText(SaveS)) * NumericConstants.GetDouble(31) / NumericConstants.GetDouble(32)
				' XLineHeight follows the same optPrintPSmooth control that selected the smooth
				' sharpness above.
				If ControlChecker.IsChecked(optPrintPSmooth) Then
					f.XLineHeight = True
				Else
					f.XLineHeight = False
				End If

				' The first checked control in this chain decides the string; if none of the seven
				' is checked, BrightMax is not assigned at all.
				If ControlChecker.IsChecked(Wj150) Then
					f.BrightMax = StringTable.GetString(94667)
				ElseIf ControlChecker.IsChecked(Wj400) Then
					f.BrightMax = StringTable.GetString(94668)
				ElseIf ControlChecker.IsChecked(SI450) Then
					f.BrightMax = StringTable.GetString(94681)
				ElseIf ControlChecker.IsChecked(SI600) Then
					f.BrightMax = StringTable.GetString(94679)
				ElseIf ControlChecker.IsChecked(Tt610) Then
					f.BrightMax = StringTable.GetString(94501)
				ElseIf ControlChecker.IsChecked(Tt680) Then
					f.BrightMax = StringTable.GetString(94519)
				ElseIf ControlChecker.IsChecked(Iij) Then
					f.BrightMax = StringTable.GetString(94466)
				End If
			End If
			' These seven text boxes are converted on every accepted call, whether or not
			' PrinterXSim is set.
			f.TextUnderlineOffset = ValueConverter2.ToDouble(ControlValueReader.GetText(txtPC1H))
			f.UnclosedLine = ValueConverter2.ToDouble(ControlValueReader.GetText(txt2))
			f.ContourParameterExport3 = ValueConverter2.ToDouble(ControlValueReader.GetText(txt3))
			f.SketchMode = ValueConverter2.ToDouble(ControlValueReader.GetText(txt4))
			f.ContourParameterExport2 = ValueConverter2.ToDouble(ControlValueReader.GetText(txt5))
			f.ClosedLine1 = ValueConverter2.ToDouble(ControlValueReader.GetText(txt6))
			f.ContourParameterExport4 = ValueConverter2.ToDouble(ControlValueReader.GetText(txt7))

			If CheckedStateHelper.IsChecked(optSavePSharp) Then
				f.SavePSharp = True
			Else
				f.SavePSharp = False
			End If

			' Each of the five combo boxes below is parsed with Double.TryParse, which uses the
			' current culture and sets temp to zero on failure. The property is written only when
			' parsing succeeds.
			Dim zCutOutText As String = ControlValueReader.GetText(ComboBoxZS)
			Dim target As Insert
			target = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
			Dim temp As Double = target.ZCutOut
			Dim r As Boolean = Double.TryParse(zCutOutText, temp)

			If r Then target.ZCutOut = temp
			' A failed parse returns at once. Later combo values are not stored, ExitHandler is
			' not run and no confirmation is written, but every assignment made earlier stays on
			' the objects. For example, if ComboBoxZNotW6 holds text that is not a number, ZCutOut
			' and ZCutIn are updated while ZCutOff, FSD and FillSpeed are not.
			If r = False Then
				Return
			End If

			Dim zCutInText As String = ControlValueReader.GetText(ComboBoxZNotW5)
			' Insert is fetched again from SingletonHolder457 for each field instead of reusing
			' target or f.
			target = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
			temp = target.ZCutIn
			r = Double.TryParse(zCutInText, temp)

			If r Then target.ZCutIn = temp
			If r = False Then
				Return
			End If

			Dim zCutOffText As String = ControlValueReader.GetText(ComboBoxZNotW6)
			target = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
			temp = target.ZCutOff
			r = Double.TryParse(zCutOffText, temp)
			If r Then target.ZCutOff = temp
			If r = False Then
				Return
			End If

			Dim fsdText As String = ControlValueReader.GetText(ComboBoxZNotW3)
			target = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
			temp = target.FSD
			r = Double.TryParse(fsdText, temp)
			If r Then target.FSD = temp
			If r = False Then
				Return
			End If

			Dim fillSpeedText As String = ControlValueReader.GetText(ComboBoxZNotW7)
			target = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
			temp = target.FillSpeed
			r = Double.TryParse(fillSpeedText, temp)
			If r Then target.FillSpeed = temp
			If r = False Then
				Return
			End If


			' Reached only when all five combo values parsed. ExitHandler runs on the active
			' document before the confirmation message is written.
			ExitHandler.Execute(ActiveDocumentProvider.GetActive())
			CommandPrompt2.WriteMessage(StringTable.GetString(94481), True)
		End If
	End Sub


	''' <summary>
	''' Copies the five check boxes, seven Value boxes and the Parameter and ExtraValue boxes into
	''' Last, then runs ExitHandler and reports. Each value read here overwrites whatever Last held,
	''' including values set earlier by ResetPrintDefaults or LoadPrintOptions.
	''' </summary>
	Private Sub SavePrintLayout(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim z As Last
		Dim primaryMode As Boolean
		z = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
		z.Option1 = CheckedStateHelper.IsChecked(chkOption1)
		z.Option2 = CheckedStateHelper.IsChecked(chkOption2)
		z.Option3 = CheckedStateHelper.IsChecked(chkOption3)
		z.Option4 = CheckedStateHelper.IsChecked(chkOption4)
		z.Option5 = CheckedStateHelper.IsChecked(chkOption5)
		z.Value1 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtValue1))
		z.Value2 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtValue2))
		z.Value3 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtValue3))
		z.Value4 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtValue4))
		z.Value5 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtValue5))
		z.Value6 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtValue6))
		z.Value7 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtValue7))
		' ModeFactor takes constant 27 when primary mode is checked and constant 13 otherwise.
		' ResetPrintDefaults uses the same two constants for DefaultModeFactor, but keys them on a
		' different option.
		primaryMode = ControlChecker.IsChecked(optPrimaryMode)

		If primaryMode Then
			z.ModeFactor = NumericConstants.GetDouble(27)
		Else
			z.ModeFactor = NumericConstants.GetDouble(13)
		End If
		' Parameter2, Parameter3 and Parameter11 are stored as the entered value times constant 31
		' divided by constant 32. ResetPrintDefaults displays them multiplied by 32 over 31 and
		' rounded, so a value that is entered, saved and shown again comes back to the entered
		' number up to that rounding.
		z.Parameter2 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter2)) * NumericConstants.GetDouble(31) / NumericConstants.GetDouble(32)
		z.Parameter1 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter1))
		z.ExtraValue1 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtExtraValue1))
		z.Parameter3 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter3)) * NumericConstants.GetDouble(31) / NumericConstants.GetDouble(32)
		z.Parameter5 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter5))
		z.Parameter6 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter6))
		z.Parameter7 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter7))
		z.Parameter8 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter8))
		z.Parameter9 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter9))
		z.Parameter10 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter10))
		z.Parameter11 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter11)) * NumericConstants.GetDouble(31) / NumericConstants.GetDouble(32)
		z.Parameter12 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter12))
		z.Parameter13 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter13))
		z.Parameter14 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter14))
		' No text box is read for Parameter4; only ResetPrintDefaults assigns it. Parameter15 is
		' read last, after Parameter21.
		z.Parameter16 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter16))
		z.Parameter17 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter17))
		z.Parameter18 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter18))
		z.Parameter19 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter19))
		z.Parameter20 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter20))
		z.ExtraValue2 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtExtraValue2))
		z.ExtraValue3 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtExtraValue3))
		z.ExtraValue4 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtExtraValue4))
		z.Parameter21 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter21))
		z.Parameter15 = ValueConverter2.ToDouble(ControlValueReader.GetText(txtParameter15))
		' ExitHandler runs before any message. When primary mode is off, an extra message is
		' written ahead of the final one, which is written in both cases.
		ExitHandler.Execute(ActiveDocumentProvider.GetActive())

		If ControlChecker.IsChecked(optPrimaryMode) = False Then
			CommandPrompt2.WriteMessage(StringTable.GetString(94578), True)
		End If
		CommandPrompt2.WriteMessage(StringTable.GetString(94530), True)
	End Sub

	''' <summary>
	''' Writes one of two fixed sets of defaults into Last and the matching text boxes, chosen by
	''' optPrintPSharpAlgError. It stores nothing from the form and does not call ExitHandler.
	''' </summary>
	Private Sub ResetPrintDefaults(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim z As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
		' This branch sets DefaultModeFactor, not the ModeFactor that SavePrintLayout writes, and
		' it is the only branch that enables and fills the ExtraValue2–4, Parameter15 and
		' Parameter21 boxes.
		If ControlChecker.IsChecked(optPrintPSharpAlgError) Then
			z.DefaultModeFactor = NumericConstants.GetDouble(13)
			z.ExtraValue1 = NumericConstants.GetDouble(58)
			z.Parameter1 = NumericConstants.GetDouble(84)
			z.Parameter2 = NumericConstants.GetDouble(151)
			z.Parameter3 = NumericConstants.GetDouble(152)
			z.Parameter4 = NumericConstants.GetDouble(23)
			z.Parameter5 = NumericConstants.GetDouble(54)
			z.Parameter6 = NumericConstants.GetDouble(111)
			z.Parameter7 = NumericConstants.GetDouble(57)
			z.Parameter8 = NumericConstants.GetDouble(21)
			z.Parameter9 = NumericConstants.GetDouble(84)
			z.Parameter10 = NumericConstants.GetDouble(3)
			z.Parameter11 = NumericConstants.GetDouble(13)
			z.Parameter12 = NumericConstants.GetDouble(53)
			z.Parameter13 = NumericConstants.GetDouble(723)
			z.Parameter16 = NumericConstants.GetDouble(105)
			z.Parameter17 = NumericConstants.GetDouble(724)
			z.Parameter18 = NumericConstants.GetDouble(157)
			z.Parameter19 = NumericConstants.GetDouble(150)
			z.Parameter20 = NumericConstants.GetDouble(28)
			' With optPrintPSharpAlg checked, Parameter15 and Parameter21 take integer constants;
			' otherwise Parameter15 takes a double constant. Parameter14 also differs between the
			' two cases. The boxes for Parameter14, Parameter15 and Parameter21 are written again
			' further down with NumberFormatter, and those later texts are the ones that remain.
			If ControlChecker.IsChecked(optPrintPSharpAlg) Then
				z.Parameter15 = NumericConstants.GetInt(5)
				z.Parameter21 = NumericConstants.GetInt(6)
				z.Parameter14 = NumericConstants.GetDouble(193)
				ChartBinder.SetText(txtParameter15, IntFormatter.Format(NumericConstants.GetInt(5)))
				ChartBinder.SetText(txtParameter21, IntFormatter.Format(NumericConstants.GetInt(6)))
				ChartBinder.SetText(txtParameter14, NumberFormatter.Format(NumericConstants.GetDouble(193)))
			Else
				z.Parameter15 = NumericConstants.GetDouble(155)
				z.Parameter21 = NumericConstants.GetInt(6)
				z.Parameter14 = NumericConstants.GetDouble(154)
				ChartBinder.SetText(txtParameter15, NumberFormatter.Format(NumericConstants.GetDouble(155)))
				ChartBinder.SetText(txtParameter21, IntFormatter.Format(NumericConstants.GetInt(6)))
				ChartBinder.SetText(txtParameter14, NumberFormatter.Format(NumericConstants.GetDouble(154)))
			End If
			ChartBinder.SetText(txtExtraValue1, NumberFormatter.Format(z.ExtraValue1))
			ChartBinder.SetText(txtParameter1, NumberFormatter.Format(z.Parameter1))
			' The stored Parameter2 is multiplied by constant 32 and divided by constant 31,
			' undoing the save-side scale, then rounded to NumericConstants.GetInt(2) places
			' before display. The same applies to Parameter3 and Parameter11.
			ChartBinder.SetText(txtParameter2, NumberFormatter.Format(SingletonHolder464.Round(z.Parameter2 * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))))
			ChartBinder.SetText(txtParameter3, NumberFormatter.Format(SingletonHolder464.Round(z.Parameter3 * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))))
			ChartBinder.SetText(txtParameter5, NumberFormatter.Format(z.Parameter5))
			ChartBinder.SetText(txtParameter6, NumberFormatter.Format(z.Parameter6))
			ChartBinder.SetText(txtParameter7, NumberFormatter.Format(z.Parameter7))
			ChartBinder.SetText(txtParameter8, NumberFormatter.Format(z.Parameter8))
			ChartBinder.SetText(txtParameter9, NumberFormatter.Format(z.Parameter9))
			ChartBinder.SetText(txtParameter10, NumberFormatter.Format(z.Parameter10))
			ChartBinder.SetText(txtParameter11, NumberFormatter.Format(SingletonHolder464.Round(z.Parameter11 * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))))
			ChartBinder.SetText(txtParameter12, NumberFormatter.Format(z.Parameter12))
			ChartBinder.SetText(txtParameter13, NumberFormatter.Format(z.Parameter13))
			ChartBinder.SetText(txtParameter14, NumberFormatter.Format(z.Parameter14))
			ChartBinder.SetText(txtParameter16, NumberFormatter.Format(z.Parameter16))
			ChartBinder.SetText(txtParameter17, NumberFormatter.Format(z.Parameter17))
			ChartBinder.SetText(txtParameter18, NumberFormatter.Format(z.Parameter18))
			ChartBinder.SetText(txtParameter19, NumberFormatter.Format(z.Parameter19))
			ChartBinder.SetText(txtParameter20, NumberFormatter.Format(z.Parameter20))
			' ExtraValue2–4 are assigned only after the shared text updates. Their boxes are
			' enabled first and then filled, together with the boxes for Parameter21 and
			' Parameter15.
			z.ExtraValue2 = NumericConstants.GetDouble(64)
			z.ExtraValue3 = NumericConstants.GetDouble(105)
			z.ExtraValue4 = NumericConstants.GetDouble(154)
			SingletonHolder475.SetEnabled(txtExtraValue2, True)
			SingletonHolder475.SetEnabled(txtExtraValue3, True)
			SingletonHolder475.SetEnabled(txtExtraValue4, True)
			SingletonHolder475.SetEnabled(txtParameter21, True)
			SingletonHolder475.SetEnabled(txtParameter15, True)
			ChartBinder.SetText(txtExtraValue2, NumberFormatter.Format(z.ExtraValue2))
			ChartBinder.SetText(txtExtraValue3, NumberFormatter.Format(z.ExtraValue3))
			ChartBinder.SetText(txtExtraValue4, NumberFormatter.Format(z.ExtraValue4))
			ChartBinder.SetText(txtParameter21, NumberFormatter.Format(z.Parameter21))
			ChartBinder.SetText(txtParameter15, NumberFormatter.Format(z.Parameter15))

		Else
			' Compared with the other branch, Parameter5, 6, 7, 9, 10, 13, 14 and 19 differ, while
			' the remaining parameters and ExtraValue1 get the same constants. ExtraValue2–4,
			' Parameter15 and Parameter21 keep whatever Last already held, and their boxes keep
			' their old text.
			z.DefaultModeFactor = NumericConstants.GetDouble(27)
			z.ExtraValue1 = NumericConstants.GetDouble(58)
			z.Parameter1 = NumericConstants.GetDouble(84)
			z.Parameter2 = NumericConstants.GetDouble(151)
			z.Parameter3 = NumericConstants.GetDouble(152)
			z.Parameter4 = NumericConstants.GetDouble(23)
			z.Parameter5 = NumericConstants.GetDouble(38)
			z.Parameter6 = NumericConstants.GetDouble(24)
			z.Parameter7 = NumericConstants.GetDouble(156)
			z.Parameter8 = NumericConstants.GetDouble(21)
			z.Parameter9 = NumericConstants.GetDouble(24)
			z.Parameter10 = NumericConstants.GetDouble(49)
			z.Parameter11 = NumericConstants.GetDouble(13)
			z.Parameter12 = NumericConstants.GetDouble(53)
			z.Parameter13 = NumericConstants.GetDouble(153)
			z.Parameter14 = NumericConstants.GetDouble(189)
			z.Parameter16 = NumericConstants.GetDouble(105)
			z.Parameter17 = NumericConstants.GetDouble(724)
			z.Parameter18 = NumericConstants.GetDouble(157)
			z.Parameter19 = NumericConstants.GetDouble(154)
			z.Parameter20 = NumericConstants.GetDouble(28)
			ChartBinder.SetText(txtExtraValue1, NumberFormatter.Format(z.ExtraValue1))
			ChartBinder.SetText(txtParameter1, NumberFormatter.Format(z.Parameter1))
			ChartBinder.SetText(txtParameter2, NumberFormatter.Format(SingletonHolder464.Round(z.Parameter2 * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))))
			ChartBinder.SetText(txtParameter3, NumberFormatter.Format(SingletonHolder464.Round(z.Parameter3 * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))))
			ChartBinder.SetText(txtParameter5, NumberFormatter.Format(z.Parameter5))
			ChartBinder.SetText(txtParameter6, NumberFormatter.Format(z.Parameter6))
			ChartBinder.SetText(txtParameter7, NumberFormatter.Format(z.Parameter7))
			ChartBinder.SetText(txtParameter8, NumberFormatter.Format(z.Parameter8))
			ChartBinder.SetText(txtParameter9, NumberFormatter.Format(z.Parameter9))
			ChartBinder.SetText(txtParameter10, NumberFormatter.Format(z.Parameter10))
			ChartBinder.SetText(txtParameter11, NumberFormatter.Format(SingletonHolder464.Round(z.Parameter11 * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))))
			ChartBinder.SetText(txtParameter12, NumberFormatter.Format(z.Parameter12))
			ChartBinder.SetText(txtParameter13, NumberFormatter.Format(z.Parameter13))
			ChartBinder.SetText(txtParameter14, NumberFormatter.Format(z.Parameter14))
			ChartBinder.SetText(txtParameter16, NumberFormatter.Format(z.Parameter16))
			ChartBinder.SetText(txtParameter17, NumberFormatter.Format(z.Parameter17))
			ChartBinder.SetText(txtParameter18, NumberFormatter.Format(z.Parameter18))
			ChartBinder.SetText(txtParameter19, NumberFormatter.Format(z.Parameter19))
			ChartBinder.SetText(txtParameter20, NumberFormatter.Format(z.Parameter20))
			' These five boxes are disabled, not cleared. SavePrintLayout still reads all five, so
			' a later save stores whatever text they hold.
			SingletonHolder475.SetEnabled(txtExtraValue2, False)
			SingletonHolder475.SetEnabled(txtExtraValue3, False)
			SingletonHolder475.SetEnabled(txtExtraValue4, False)
			SingletonHolder475.SetEnabled(txtParameter21, False)
			SingletonHolder475.SetEnabled(txtParameter15, False)

		End If
	End Sub

	''' <summary>
	''' Fills Value1, Value3, Value5 and Value6 for preset A, or Value1 through Value6 for preset B,
	''' writing both Last and the text boxes. With neither option checked, nothing changes, and
	''' Value7 is never touched.
	''' </summary>
	Private Sub LoadPrintOptions(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim z As Last
		Dim presetA As Boolean
		z = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
		presetA = ControlChecker.IsChecked(optPresetA)
		' Preset A gives Value1 and Value3 one constant and Value5 and Value6 another, and leaves
		' Value2, Value4 and their boxes as they were.
		If presetA Then
			z.Value3 = NumericConstants.GetDouble(141)
			z.Value1 = NumericConstants.GetDouble(141)
			z.Value5 = NumericConstants.GetDouble(13)
			z.Value6 = NumericConstants.GetDouble(13)
			ChartBinder.SetText(txtValue1, NumberFormatter.Format(z.Value1))
			ChartBinder.SetText(txtValue3, NumberFormatter.Format(z.Value3))
			ChartBinder.SetText(txtValue6, NumberFormatter.Format(z.Value6))
			ChartBinder.SetText(txtValue5, NumberFormatter.Format(z.Value5))
		ElseIf ControlChecker.IsChecked(optPresetB) Then
			' Preset B also sets Value2 and Value4, and their fields are updated as well.
			' SavePrintLayout later takes Value2 and Value4 from txtValue2 and txtValue4.
			z.Value1 = NumericConstants.GetDouble(138)
			z.Value2 = NumericConstants.GetDouble(139)
			z.Value3 = NumericConstants.GetDouble(140)
			z.Value4 = NumericConstants.GetDouble(81)
			z.Value5 = NumericConstants.GetDouble(58)
			z.Value6 = NumericConstants.GetDouble(23)
			ChartBinder.SetText(txtValue1, NumberFormatter.Format(z.Value1))
			ChartBinder.SetText(txtValue2, NumberFormatter.Format(z.Value2))
			ChartBinder.SetText(txtValue4, NumberFormatter.Format(z.Value4))
			ChartBinder.SetText(txtValue3, NumberFormatter.Format(z.Value3))
			ChartBinder.SetText(txtValue6, NumberFormatter.Format(z.Value6))
			ChartBinder.SetText(txtValue5, NumberFormatter.Format(z.Value5))
		End If
	End Sub

	''' <summary>
	''' Runs ExitHandler on the active document first, then writes a message only when primary mode
	''' is off. Nothing from the form is stored, so values typed since the last save stay only in
	''' the controls.
	''' </summary>
	Private Sub ValidatePrintInputs(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim notPrimary As Boolean
		ExitHandler.Execute(ActiveDocumentProvider.GetActive())
		notPrimary = (ControlChecker.IsChecked(optPrimaryMode) = False)
		If notPrimary Then
			CommandPrompt2.WriteMessage(StringTable.GetString(94373), True)
		End If
	End Sub

End Class
