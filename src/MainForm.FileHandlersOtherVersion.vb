' Lets the user pick a file of a fixed pattern with four dialog handlers, computes a grid of
' values for the current selection, and resets the workspace. Each picker refuses any path
' containing "Shapes". Otherwise it stores the chosen path in its own text box and opens the file,
' closing it again in Finally. Those text boxes feed WorkspaceSettings.Save when the workspace is
' reset. The grid builder works on BrariRexPlugIn.Instance.CurrentLast and DataTables constants,
' and fills four text boxes from that one object's indices.
Imports System.IO

Partial Class MainForm
    Inherits Form

    ''' <summary>
    ''' InStr returns a 1-based position or 0, so any path holding "Shapes", such as
    ''' C:\Shapes\EYES.prion with position 4, shows a message and changes nothing.
    ''' </summary>
    Private Sub OpenDataFile(a As Object, b As EventArgs)
        Dim fileStream As Stream = Nothing
        Dim dialog As OpenFileDialog = Nothing
        dialog = New OpenFileDialog
        dialog.FilterIndex = 2
        dialog.RestoreDirectory = True
        dialog.Filter = LRU.Text & "|EYES.prion"
        ' Cancelling the dialog skips the whole Try block, so the text box and stream stay
        ' untouched.
        Dim confirmed As Boolean = dialog.ShowDialog = DialogResult.OK
        If confirmed Then
            Try
                Dim fileName As String = dialog.FileName
                Dim position As Integer = InStr(fileName, "Shapes")
                If position > 0 Then
                    MsgBox(SQW.Text, MsgBoxStyle.OkOnly, NDD.Text)
                Else
                    Me.DataFileTextBox.Text = fileName
                    ' Nothing reads from the stream, so only a failure to open it matters. If
                    ' OpenFile throws, the text box already holds the new path before the Catch
                    ' message appears.
                    fileStream = dialog.OpenFile()
                End If
            Catch ex As Exception
                MsgBox(StringTable.GetString(70677) & ex.Message, MsgBoxStyle.OkOnly, NDD.Text)
            Finally
                ' The stream stays Nothing when the path was refused or opening failed, so Close
                ' runs only on a stream that was actually opened.
                If fileStream IsNot Nothing Then
                    fileStream.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Follows the same refuse, store, open and close sequence as OpenDataFile, with the
    ''' TEX_*.prion pattern, ProfileFileTextBox and its own message texts.
    ''' </summary>
    Private Sub LoadProfileFile(a As Object, b As EventArgs)
        Dim fileStream As Stream = Nothing
        Dim dialog As OpenFileDialog = Nothing
        dialog = New OpenFileDialog
        dialog.FilterIndex = 2
        dialog.RestoreDirectory = True
        dialog.Filter = ELE.Text & "|TEX_*.prion"
        Dim confirmed As Boolean = dialog.ShowDialog = DialogResult.OK
        If confirmed Then
            Try
                Dim fileName As String = dialog.FileName
                Dim position As Integer = InStr(fileName, "Shapes")
                If position > 0 Then
                    MsgBox(GMN.Text, MsgBoxStyle.OkOnly, YPKT.Text)
                Else
                    Me.ProfileFileTextBox.Text = fileName
                    fileStream = dialog.OpenFile()
                End If
            Catch ex As Exception
                MsgBox(StringTable.GetString(70501) & ex.Message, MsgBoxStyle.OkOnly, YPKT.Text)
            Finally
                If fileStream IsNot Nothing Then
                    fileStream.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Follows the OpenDataFile sequence with the SHAPE_*.prion pattern, and writes the accepted
    ''' path into SettingsFileTextBox.
    ''' </summary>
    Private Sub ImportSettingsFile(a As Object, b As EventArgs)
        Dim fileStream As Stream = Nothing
        Dim dialog As OpenFileDialog = Nothing
        dialog = New OpenFileDialog
        dialog.FilterIndex = 2
        dialog.RestoreDirectory = True
        dialog.Filter = MIA.Text & "|SHAPE_*.prion"
        Dim confirmed As Boolean = dialog.ShowDialog = DialogResult.OK
        If confirmed Then
            Try
                Dim fileName As String = dialog.FileName
                Dim position As Integer = InStr(fileName, "Shapes")
                If position > 0 Then
                    MsgBox(KLO.Text, MsgBoxStyle.OkOnly, FPC.Text)
                Else
                    Me.SettingsFileTextBox.Text = fileName
                    fileStream = dialog.OpenFile()
                End If
            Catch ex As Exception
                MsgBox(StringTable.GetString(70261) & ex.Message, MsgBoxStyle.OkOnly, FPC.Text)
            Finally
                If fileStream IsNot Nothing Then
                    fileStream.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Follows the OpenDataFile sequence with the MUSCLE.prion pattern, and stores the accepted
    ''' path in RecordFileTextBox.
    ''' </summary>
    Private Sub ExportRecordFile(a As Object, b As EventArgs)
        Dim fileStream As Stream = Nothing
        Dim dialog As OpenFileDialog = Nothing
        dialog = New OpenFileDialog
        dialog.FilterIndex = 2
        dialog.RestoreDirectory = True
        dialog.Filter = APOL.Text & "|MUSCLE.prion"
        Dim confirmed As Boolean = dialog.ShowDialog = DialogResult.OK
        If confirmed Then
            Try
                Dim fileName As String = dialog.FileName
                Dim position As Integer = InStr(fileName, "Shapes")
                If position > 0 Then
                    MsgBox(MPNL.Text, MsgBoxStyle.OkOnly, LMRU.Text)
                Else
                    Me.RecordFileTextBox.Text = fileName
                    fileStream = dialog.OpenFile()
                End If
            Catch ex As Exception
                MsgBox(StringTable.GetString(69968) & ex.Message, MsgBoxStyle.OkOnly, LMRU.Text)
            Finally
                If fileStream IsNot Nothing Then
                    fileStream.Close()
                End If
            End Try
        End If
    End Sub

    Private Sub ExportCurveData(a As Object, b As EventArgs)
        Dim currentLast As BrariRex.Last
        Dim baseValues As List(Of List(Of Double))
        Dim stepValues As List(Of List(Of Double))
        Dim scaledValues As List(Of List(Of Double))
        Dim offsetValues As List(Of List(Of Double))
        Dim scaledValue As Double
        Dim offsetValue As Double
        Dim isFirst As Boolean
        ' An empty shape model ends the method before any selection or text box changes.
        Dim noModel As Boolean = BrariRexPlugIn.Instance.ShapeModel.IsEmpty
        If noModel Then
            MsgBox(StringTable.GetString(69676), MsgBoxStyle.OkOnly, StringTable.GetString(77780))
            Return
        End If
        currentLast = BrariRexPlugIn.Instance.CurrentLast
        ' Both boxes must hold numeric text; otherwise the method returns without changing the
        ' selection. CInt rounds fractions to the nearest even integer.
        Dim selectedRow As Integer
        Dim selectedColumn As Integer
        Try
            selectedRow = CInt(Me.RowTextBox.Text)
            selectedColumn = CInt(Me.ColumnTextBox.Text)
        Catch ex As InvalidCastException
            Return
        End Try
        ' The selection is written to CurrentLast, but the lookup further down reads RowIndex and
        ' ColumnIndex of the same object.
        currentLast.SelectedRow = selectedRow
        currentLast.SelectedColumn = selectedColumn
        baseValues = New List(Of List(Of Double))
        stepValues = New List(Of List(Of Double))
        scaledValues = New List(Of List(Of Double))
        offsetValues = New List(Of List(Of Double))
        ' Both bounds are inclusive, giving DataTables.GetInt(59) + 1 outer lists of 13 entries
        ' each (row 0 through 12).
        For column As Integer = 0 To DataTables.GetInt(59)
            Dim baseRow As New List(Of Double)
            Dim stepRow As New List(Of Double)
            Dim scaledRow As New List(Of Double)
            Dim offsetRow As New List(Of Double)
            For row As Integer = 0 To 12
                ' The value depends only on column, so all 13 entries of a baseRow are equal. For
                ' example, if entries 122 and 123 were 10 and 0.5, column 3 gives 11.5 throughout.
                Dim baseValue As Double = DataTables.GetDouble(122) + DataTables.GetDouble(123) * column
                baseRow.Add(Math.Round(baseValue, 1))
                isFirst = row = 0
                Dim stepValue As Double
                If isFirst Then
                    stepValue = DataTables.GetDouble(124) + DataTables.GetDouble(125) * column
                Else
                    ' stepRow holds rounded values, so each step builds on the previous rounded
                    ' entry. A start of 1.04 with increment 0.1 stores 1.0, then computes 1.1
                    ' rather than 1.14.
                    stepValue = stepRow(row - 1) + DataTables.GetDouble(126)
                End If
                stepRow.Add(Math.Round(stepValue, 1))
                ' scaledValue and offsetValue use the unrounded stepValue of this row. A zero in
                ' entry 58 yields Infinity or NaN for Double rather than an exception.
                scaledValue = stepValue / DataTables.GetDouble(58) * DataTables.GetDouble(127)
                scaledRow.Add(Math.Round(scaledValue, 1))
                offsetValue = stepValue + DataTables.GetDouble(128)
                offsetRow.Add(Math.Round(offsetValue, 1))
            Next
            baseValues.Add(baseRow)
            stepValues.Add(stepRow)
            scaledValues.Add(scaledRow)
            offsetValues.Add(offsetRow)
        Next
        ' The outer index follows the column loop, so RowIndex picks one of the outer lists and
        ' ColumnIndex one of its 13 entries. An index outside those ranges throws
        ' ArgumentOutOfRangeException, which is not caught here.
        Me.FirstValueTextBox.Text = CStr(baseValues(currentLast.RowIndex)(currentLast.ColumnIndex))
        Me.SecondValueTextBox.Text = CStr(stepValues(currentLast.RowIndex)(currentLast.ColumnIndex))
        Me.ShapeOffsetTextBox.Text = CStr(offsetValues(currentLast.RowIndex)(currentLast.ColumnIndex))
        Me.FourthValueTextBox.Text = CStr(scaledValues(currentLast.RowIndex)(currentLast.ColumnIndex))
        Me.RefreshView()
    End Sub

    Private Sub ResetWorkspaceView(a As Object, b As EventArgs)
        Me.RefreshView()
        ' RefreshView has already run, so answering no returns after refreshing and leaves
        ' everything else in place.
        Dim cancelled As Boolean = UserDialogs.AskYesNo(FPLA.Text) = False
        If cancelled Then
            Return
        End If
        BrariRexPlugIn.Instance.CurrentLast.IsVisible = False
        ' The tool panel is disabled only when ActiveTool equals that string-table entry. The
        ' visibility flag above is cleared either way.
        Dim toolActive As Boolean = BrariRexPlugIn.Instance.ActiveTool = StringTable.GetString(77514)
        If toolActive Then
            BrariRexPlugIn.Instance.m_UserControl.ToolPanel.Enabled = False
        End If
        DocumentManager.CloseDocument(DocumentManager.ActiveDocument)
        ' Saving comes after the active document closes and records the four path text boxes plus
        ' the checkbox state, with False as the first argument.
        WorkspaceSettings.Save(False, Me.DataFileTextBox.Text, Me.ProfileFileTextBox.Text, Me.RecordFileTextBox.Text, Me.SettingsFileTextBox.Text, Me.KeepSettingsCheckBox.Checked)
    End Sub
End Class
