' Event handlers for the options form. Most of them read the checked state of a located control
' and then set the enabled state, text or message of another control. Two handlers build a target
' path chosen by comparing a shared singleton's value against two strings, and then start a
' process for that path. One handler also builds a joined path and stops with a notification when
' the test on it fails. The handlers share no fields, and each one finds its controls again
' through the locators on every click.
Partial Public Class OptionsForm
    Inherits Form

    Private Sub OnSavePageOptionsClick(sender As Object, e As EventArgs)
        ' When the box is unchecked, only the enabled flag changes. The stored value is left alone
        ' and the text is not updated.
        If CheckedStateHelper.IsChecked(FormControlLocator2.Locate(Me)) Then
            SingletonHolder475.SetEnabled(ControlLocatorA.Locate(Me), DataTables.GetInt(2) <> 0)
            ' The value is read again here and converted to Double, so the comparison uses the
            ' current stored value rather than a cached copy.
            Dim belowMinimum As Boolean = ValueConverter.ToDouble(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())) < DataTables.GetDouble(21)
            If belowMinimum Then
                RegistryWriter.Write(SingletonHolder457.GetValue(SingletonHolder455.GetInstance()), DataTables.GetDouble(222))
            End If
            ' The value is rounded to the digit count in table entry 0 before it is formatted.
            ChartBinder.SetText(ControlLocatorA.Locate(Me), NumberFormatter.Format(SingletonHolder464.Round(ValueConverter.ToDouble(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())), DataTables.GetInt(0))))
        Else
            SingletonHolder475.SetEnabled(ControlLocatorA.Locate(Me), DataTables.GetInt(0) <> 0)
        End If
    End Sub

    Private Sub OnEnableCacheClick(sender As Object, e As EventArgs)
        CommandPrompt2.Run(StringTable.GetString(90150), DataTables.GetInt(2) <> 0)
    End Sub

    Private Sub OnClearCacheClick(sender As Object, e As EventArgs)
        ' The G control's text is cleared before the command runs, so it is already empty by the
        ' time the command executes.
        ChartBinder.SetText(ControlLocatorG.Locate(Me), "")
        CommandPrompt2.Run(StringTable.GetString(90117), DataTables.GetInt(2) <> 0)
    End Sub

    Private Sub OnOpenCacheFolderClick(sender As Object, e As EventArgs)
        Dim basePath As String = CaptionReader.Read(TextReader.Read(NameReader.Read(FormNameReader.Read(Me))))
        Dim combinedPath As String = StringFormatter.Format(basePath, StringTable.GetString(90202))
        Dim folderPath As String = CodeToNameConverter.Convert(combinedPath)
        Dim rootName As String = LabelResolver.Resolve(LabelReader.Read(LabelNameReader.Read(LabelSource.GetSource())))
        ' In VB the bound is the upper index, so the array holds GetInt(7) elements.
        ' Table-supplied indices fill the slots, and the array is then joined in index order.
        Dim parts As String() = New String(DataTables.GetInt(7) - 1) {}
        parts(DataTables.GetInt(0)) = StringTable.GetString(90236)
        parts(DataTables.GetInt(2)) = rootName
        parts(DataTables.GetInt(4)) = StringTable.GetString(90177)
        parts(DataTables.GetInt(1)) = EmptyStringProvider.GetValue()
        parts(DataTables.GetInt(5)) = EmptyStringProvider.GetValue()
        parts(DataTables.GetInt(6)) = folderPath
        folderPath = StringJoiner.Join(parts)
        ' The test result is mapped to 1 or 0 and compared with table entry 0. A match counts as
        ' not found, and the handler returns after notifying.
        Dim notFound As Boolean = If(BooleanConverter.Test(folderPath), 1, 0) = DataTables.GetInt(0)
        If notFound Then
            NotifyService.Notify(StringTable.GetString(90192))
            Return
        End If
        Dim targetPath As String = Nothing
        If SingletonHolder574.Compare(SingletonHolder573.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(98205), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            targetPath = TextFormatter3.Format(StringTable.GetString(98279), DataClient.GetValue(ByteSource.GetSource(SingletonHolder455.GetInstance()), StringTable.GetString(98094)))
        ElseIf SingletonHolder574.Compare(SingletonHolder573.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(98085), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            targetPath = TextFormatter3.Format(StringTable.GetString(98098), DataClient.GetValue(ByteSource.GetSource(SingletonHolder455.GetInstance()), StringTable.GetString(98094)))
        End If
        If targetPath Is Nothing Then Return
        Dim startInfo As ProcessStartInfo = ProcessStartInfoFactory.Create(targetPath)
        ' The flag from table entry 2 is applied to the start info before it is launched.
        ShellExecuteSetter.Apply(startInfo, DataTables.GetInt(2) <> 0)
        ProcessLauncher.Start(startInfo)
    End Sub

    ''' <summary>
    ''' This follows the same selection and launch pattern as the cache-folder handler, but with
    ''' different strings and no existence check first.
    ''' </summary>
    Private Sub OnOpenLogFileClick(sender As Object, e As EventArgs)
        Dim targetPath As String = Nothing
        If SingletonHolder574.Compare(SingletonHolder573.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(97983), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            targetPath = TextFormatter3.Format(StringTable.GetString(97934), DataClient.GetValue(ByteSource.GetSource(SingletonHolder455.GetInstance()), StringTable.GetString(97651)))
        ElseIf SingletonHolder574.Compare(SingletonHolder573.GetValue(SingletonHolder455.GetInstance()), StringTable.GetString(97614), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
            targetPath = TextFormatter3.Format(StringTable.GetString(97607), DataClient.GetValue(ByteSource.GetSource(SingletonHolder455.GetInstance()), StringTable.GetString(97651)))
        End If
        If targetPath Is Nothing Then Return
        Dim startInfo As ProcessStartInfo = ProcessStartInfoFactory.Create(targetPath)
        ShellExecuteSetter.Apply(startInfo, DataTables.GetInt(2) <> 0)
        ProcessLauncher.Start(startInfo)
    End Sub

    Private Sub OnCheckUpdatesClick(sender As Object, e As EventArgs)
        ' The message appears only when both B and C are checked. After it is shown, C's enabled
        ' state is set from table entry 0.
        If CheckedStateHelper.IsChecked(ControlLocatorB.Locate(Me)) Then
            If CheckedStateHelper.IsChecked(ControlLocatorC.Locate(Me)) Then
                SingletonHolder478.Show(StringTable.GetString(97415), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(97260))
                EnabledSetter.SetEnabled(ControlLocatorC.Locate(Me), DataTables.GetInt(0) <> 0)
            End If
        End If
    End Sub

    Private Sub OnResetCacheClick(sender As Object, e As EventArgs)
        If CheckedStateHelper.IsChecked(ControlLocatorD.Locate(Me)) Then
            ' Like the handler above, except that D is checked instead of B and the message
            ' strings differ.
            If CheckedStateHelper.IsChecked(ControlLocatorC.Locate(Me)) Then
                SingletonHolder478.Show(StringTable.GetString(97272), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(97005))
                EnabledSetter.SetEnabled(ControlLocatorC.Locate(Me), DataTables.GetInt(0) <> 0)
            End If
        End If
    End Sub

    Private Sub OnCloseOptionsClick(sender As Object, e As EventArgs)
        ' Both branches update F's enabled state and its text. They differ only in the table entry
        ' used for the flag and in the string shown.
        If CheckedStateHelper.IsChecked(ControlLocatorE.Locate(Me)) Then
            SingletonHolder475.SetEnabled(ControlLocatorF.Locate(Me), DataTables.GetInt(2) <> 0)
            ChartBinder.SetText(ControlLocatorF.Locate(Me), StringTable.GetString(97017))
        Else
            SingletonHolder475.SetEnabled(ControlLocatorF.Locate(Me), DataTables.GetInt(0) <> 0)
            ChartBinder.SetText(ControlLocatorF.Locate(Me), StringTable.GetString(97023))
        End If
    End Sub

End Class
