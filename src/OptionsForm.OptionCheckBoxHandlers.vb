' Event handlers for the options form's check boxes. Each one reads check states through the
' ControlLocator classes and compares them with entries from DataTables. Depending on the result,
' it changes another control's state or enabled flag, shows a message through SingletonHolder478
' using text from StringTable, or changes the Insert, Last or curve objects reached through
' SingletonHolder455.GetInstance(). The handlers share no fields: their only common state is the
' controls themselves and that instance.
Partial Public Class OptionsForm
    Inherits Form

    Private Sub ApplyOptionChanges(sender As Object, e As EventArgs)
        ' Whatever the sender, the control from ControlLocatorG gets the same flag (GetInt(2)
        ' nonzero) that the checked branch of SetControlsEnabledState gives AG to AM.
        SingletonHolder475.SetState(ControlLocatorG.GetControl(Me), DataTables.GetInt(2) <> 0)
    End Sub

    Private Sub ToggleDependentCheckBoxes(sender As Object, e As EventArgs)
        ' The check state becomes 1 or 0 so it can be compared with an integer table entry. F's
        ' enabled flag changes only when that number equals GetInt(0).
        If If(CheckedStateHelper.IsChecked(ControlLocatorE.GetControl(Me)), 1, 0) = DataTables.GetInt(0) Then
            EnabledSetter.SetEnabled(ControlLocatorF.GetControl(Me), DataTables.GetInt(0) <> 0)
        End If
        If CheckedStateHelper.IsChecked(ControlLocatorE.GetControl(Me)) And If(InsertFlagReader.Read(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(91350), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(91155))
            EnabledSetter.SetEnabled(ControlLocatorE.GetControl(Me), DataTables.GetInt(0) <> 0)
        End If
        ' The Insert value is compared with table entry 13 using exact Double equality. That
        ' result is then turned into 1 or 0 and compared with GetInt(0).
        If CheckedStateHelper.IsChecked(ControlLocatorE.GetControl(Me)) And If(InsertValueReader.Read(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(91247), CType(DataTables.GetInt(0), MsgBoxStyle), Nothing)
            EnabledSetter.SetEnabled(ControlLocatorE.GetControl(Me), DataTables.GetInt(0) <> 0)
        End If
    End Sub

    Private Sub EnableOptionCheckBoxes(sender As Object, e As EventArgs)
        ' Both controls get the same enabled value in one step, so they never differ after this
        ' handler runs.
        EnabledSetter.SetEnabled(ControlLocatorH.GetControl(Me), DataTables.GetInt(0) <> 0)
        EnabledSetter.SetEnabled(ControlLocatorI.GetControl(Me), DataTables.GetInt(0) <> 0)
    End Sub

    ''' <summary>
    ''' Both branches set the state of the same seven controls AG to AM (the group that .3 sets
    ''' with C), so either path leaves the whole group set.
    ''' </summary>
    Private Sub SetControlsEnabledState(sender As Object, e As EventArgs)
        ' C's check state picks the branch. The checked branch uses GetInt(2) for every control,
        ' and the other branch uses GetInt(0).
        If CheckedStateHelper.IsChecked(ControlLocatorC.GetControl(Me)) Then
            SingletonHolder475.SetState(ControlLocatorAG.GetControl(Me), DataTables.GetInt(2) <> 0)
            SingletonHolder475.SetState(ControlLocatorAH.GetControl(Me), DataTables.GetInt(2) <> 0)
            SingletonHolder475.SetState(ControlLocatorAI.GetControl(Me), DataTables.GetInt(2) <> 0)
            SingletonHolder475.SetState(ControlLocatorAJ.GetControl(Me), DataTables.GetInt(2) <> 0)
            SingletonHolder475.SetState(ControlLocatorAK.GetControl(Me), DataTables.GetInt(2) <> 0)
            SingletonHolder475.SetState(ControlLocatorAL.GetControl(Me), DataTables.GetInt(2) <> 0)
            SingletonHolder475.SetState(ControlLocatorAM.GetControl(Me), DataTables.GetInt(2) <> 0)
        Else
            ' This branch sets the controls in a different order from the one above, starting with
            ' AM.
            SingletonHolder475.SetState(ControlLocatorAM.GetControl(Me), DataTables.GetInt(0) <> 0)
            ' AG's checked value is changed here, before its state is set further down.
            CheckedSetter.SetChecked(ControlLocatorAG.GetControl(Me), DataTables.GetInt(2) <> 0)
            SingletonHolder475.SetState(ControlLocatorAJ.GetControl(Me), DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetState(ControlLocatorAK.GetControl(Me), DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetState(ControlLocatorAI.GetControl(Me), DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetState(ControlLocatorAL.GetControl(Me), DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetState(ControlLocatorAG.GetControl(Me), DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetState(ControlLocatorAH.GetControl(Me), DataTables.GetInt(0) <> 0)
        End If
    End Sub

    Private Sub ConfirmAndApplyChecks(sender As Object, e As EventArgs)
        If CheckedStateHelper.IsChecked(ControlLocatorC.GetControl(Me)) Then
            ' C's message changes no control. The tests for C, B and D run one after another, so
            ' up to three messages can appear in that order.
            SingletonHolder478.ShowMessage(StringTable.GetString(91128), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(90965))
        End If
        If CheckedStateHelper.IsChecked(ControlLocatorB.GetControl(Me)) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(90764), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(90965))
            ' B's enabled flag is set only after its message call returns.
            EnabledSetter.SetEnabled(ControlLocatorB.GetControl(Me), DataTables.GetInt(0) <> 0)
        End If
        If CheckedStateHelper.IsChecked(ControlLocatorD.GetControl(Me)) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(90654), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(90965))
            EnabledSetter.SetEnabled(ControlLocatorD.GetControl(Me), DataTables.GetInt(0) <> 0)
        End If
    End Sub

    Private Sub EmptyHandlerOne(sender As Object, e As EventArgs)
    End Sub

    Private Sub EmptyHandlerTwo(sender As Object, e As EventArgs)
    End Sub

    Private Sub SyncCheckBoxState(sender As Object, e As EventArgs)
        ' And evaluates both sides, so E is queried even when F is disabled.
        If CheckedStateHelper.IsChecked(ControlLocatorF.GetControl(Me)) And If(CheckedStateHelper.IsChecked(ControlLocatorE.GetControl(Me)), 1, 0) = DataTables.GetInt(0) Then
            ' Here the enabled flag is set before the message is shown. ToggleDependentCheckBoxes
            ' does these two steps the other way round.
            EnabledSetter.SetEnabled(ControlLocatorF.GetControl(Me), DataTables.GetInt(0) <> 0)
            SingletonHolder478.ShowMessage(StringTable.GetString(90406), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(90154))
        End If
    End Sub

    Private Sub UpdateDisplayOptions(sender As Object, e As EventArgs)
        If CheckedStateHelper.IsChecked(ControlLocatorQ.GetControl(Me)) Then
            ' Nothing is reset when Q is unchecked, so the curve flag and R keep whatever this
            ' branch last set.
            CurveFlagSetter.SetFlag(SingletonHolder535.GetCurve(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
            EnabledSetter.SetEnabled(ControlLocatorR.GetControl(Me), DataTables.GetInt(2) <> 0)
        End If
    End Sub

    Private Sub UpdateDimensionValues(sender As Object, e As EventArgs)
        ' Last is fetched once, so both writes below act on the same object.
        Dim currentLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
        Dim shouldUpdate As Boolean = If(LastFlagReader.Read(currentLast), 1, 0) = DataTables.GetInt(0) And CheckedStateHelper.IsChecked(ControlLocatorS.GetControl(Me))
        If shouldUpdate Then
            ' C is subtracted from A and from B. With A=10, B=7 and C=3, the result is A=7 and
            ' B=4. Each qualifying event subtracts C again.
            LastValueWriterA.Write(currentLast, LastValueReaderA.Read(currentLast) - LastValueReaderC.Read(currentLast))
            LastValueWriterB.Write(currentLast, LastValueReaderB.Read(currentLast) - LastValueReaderC.Read(currentLast))
        End If
    End Sub

    Private Sub ProcessSelectedItem(sender As Object, e As EventArgs)
        Dim currentInsert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
        ' And evaluates both sides, so IsMarked is called even when T is unchecked.
        Dim shouldProcess As Boolean = CheckedStateHelper.IsChecked(ControlLocatorT.GetControl(Me)) And If(SingletonHolder466.IsMarked(currentInsert), 1, 0) = DataTables.GetInt(0)
        If shouldProcess Then
            ' Process gets the same Insert whose mark was tested above.
            InsertProcessor.Process(currentInsert)
        End If
    End Sub

    Private Sub EmptyHandlerThree(sender As Object, e As EventArgs)
    End Sub

    Private Sub EmptyHandlerFour(sender As Object, e As EventArgs)
    End Sub

    Private Sub EmptyHandlerFive(sender As Object, e As EventArgs)
    End Sub

    Private Sub EmptyHandlerSix(sender As Object, e As EventArgs)
    End Sub
End Class
