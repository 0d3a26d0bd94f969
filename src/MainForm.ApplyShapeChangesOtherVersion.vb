' Event handlers for the main form. ApplyShapeChanges reads the type and width selections and the
' length text, and writes a size code and a width code onto the object that GetLast returns for
' CurrentDocument. It then fills four text boxes, either from a computed table picked by that
' object's row and column indexes or, for type index 5, from linear formulas in the length. It
' finally calls Template(Me). The two checkbox handlers enable or disable dependent options.
Imports System.Math

Partial Friend NotInheritable Class MainForm
    Inherits Form

    Private Sub ApplyShapeChanges(a As Object, b As EventArgs)
        Dim Last_Solnetia As BrariRex.Last = GetLast(CurrentDocument)
        ' Type index 1 only sets WidthCode to -1. It returns before any parsing, text box update
        ' or Template call.
        If TypeComboBox.SelectedIndex = 1 Then
            Last_Solnetia.WidthCode = -1
        Else

            ' Any exception here ends the update at the failing step, because the Catch block is
            ' empty. Examples are non-numeric LengthTextBox text or a row or column index outside
            ' the table.
            Try

                If TypeComboBox.SelectedIndex = 0 Then
                    ' Each branch turns the length into an offset size code. For example, length
                    ' 10 gives 194 here, 195 for type 35 and 9 for type 9. Type indexes with no
                    ' branch leave SizeCode unchanged.
                    Last_Solnetia.SizeCode = CInt(CDbl(LengthTextBox.Text) * 1 + 184)
                ElseIf TypeComboBox.SelectedIndex = 35 Then
                    Last_Solnetia.SizeCode = CInt(CDbl(LengthTextBox.Text) * 1 + 185)
                ElseIf TypeComboBox.SelectedIndex = 9 Then
                    Last_Solnetia.SizeCode = CInt(CDbl(LengthTextBox.Text) * 1 - 1)
                ElseIf TypeComboBox.SelectedIndex = 8 Then
                    Last_Solnetia.SizeCode = CInt(CDbl(LengthTextBox.Text) * 1 + 183)
                ElseIf TypeComboBox.SelectedIndex = 2 Then
                    Last_Solnetia.SizeCode = CInt(CDbl(LengthTextBox.Text) * 1)
                ElseIf TypeComboBox.SelectedIndex = 5 Then
                    ' For type 5, a length of 560 gives (560 - 186) / 187 = 2, which CInt turns
                    ' into 2.
                    Last_Solnetia.SizeCode = CInt((CDbl(LengthTextBox.Text) - 186) / 187)
                End If

                ' Each width index maps to a fixed code. An index not listed leaves WidthCode as
                ' it was.
                If TypeComboBox.SelectedIndex = 0 Or TypeComboBox.SelectedIndex = 35 Or TypeComboBox.SelectedIndex = 9 Then
                    If WidthComboBox.SelectedIndex = 5 Then Last_Solnetia.WidthCode = 0
                    If WidthComboBox.SelectedIndex = 4 Then Last_Solnetia.WidthCode = 2
                    If WidthComboBox.SelectedIndex = 3 Then Last_Solnetia.WidthCode = 4
                    If WidthComboBox.SelectedIndex = 13 Then Last_Solnetia.WidthCode = 1
                    If WidthComboBox.SelectedIndex = 32 Then Last_Solnetia.WidthCode = 5
                    If WidthComboBox.SelectedIndex = 10 Then Last_Solnetia.WidthCode = 6
                    If WidthComboBox.SelectedIndex = 35 Then Last_Solnetia.WidthCode = 7
                    If WidthComboBox.SelectedIndex = 36 Then Last_Solnetia.WidthCode = 14
                    If WidthComboBox.SelectedIndex = 39 Then Last_Solnetia.WidthCode = 9
                    If WidthComboBox.SelectedIndex = 40 Then Last_Solnetia.WidthCode = 23
                    If WidthComboBox.SelectedIndex = 29 Then Last_Solnetia.WidthCode = 11
                    If WidthComboBox.SelectedIndex = 41 Then Last_Solnetia.WidthCode = 24
                    If WidthComboBox.SelectedIndex = 20 Then Last_Solnetia.WidthCode = 8

                ElseIf TypeComboBox.SelectedIndex = 8 Or TypeComboBox.SelectedIndex = 2 Then
                    ' Types 8 and 2 map a different set of width indexes onto the same codes as
                    ' types 0, 35 and 9.
                    If WidthComboBox.SelectedIndex = 3 Then Last_Solnetia.WidthCode = 0
                    If WidthComboBox.SelectedIndex = 13 Then Last_Solnetia.WidthCode = 2
                    If WidthComboBox.SelectedIndex = 32 Then Last_Solnetia.WidthCode = 4
                    If WidthComboBox.SelectedIndex = 10 Then Last_Solnetia.WidthCode = 1
                    If WidthComboBox.SelectedIndex = 35 Then Last_Solnetia.WidthCode = 5
                    If WidthComboBox.SelectedIndex = 36 Then Last_Solnetia.WidthCode = 6
                    If WidthComboBox.SelectedIndex = 2 Then Last_Solnetia.WidthCode = 7
                    If WidthComboBox.SelectedIndex = 47 Then Last_Solnetia.WidthCode = 14
                    If WidthComboBox.SelectedIndex = 37 Then Last_Solnetia.WidthCode = 9
                    If WidthComboBox.SelectedIndex = 38 Then Last_Solnetia.WidthCode = 23
                    If WidthComboBox.SelectedIndex = 48 Then Last_Solnetia.WidthCode = 11
                    If WidthComboBox.SelectedIndex = 12 Then Last_Solnetia.WidthCode = 24
                    If WidthComboBox.SelectedIndex = 19 Then Last_Solnetia.WidthCode = 8
                ElseIf TypeComboBox.SelectedIndex = 5 Then
                    Last_Solnetia.WidthCode = 6
                End If


                ' The table path runs for every type except 5, including types that set no codes
                ' above.
                If TypeComboBox.SelectedIndex <> 5 Then

                    Dim temp1 As New List(Of List(Of Double))
                    Dim temp2 As New List(Of List(Of Double))
                    Dim temp3 As New List(Of List(Of Double))
                    Dim temp4 As New List(Of List(Of Double))
                    ' i steps 0, 2, …, 58, which builds 30 rows. k builds 5 columns per row. Row r
                    ' therefore uses i = 2r.
                    For i = 0 To 59 Step 2
                        Dim temp11 As New List(Of Double)
                        Dim temp22 As New List(Of Double)
                        Dim temp33 As New List(Of Double)
                        Dim temp44 As New List(Of Double)

                        For k = 0 To 8 Step 2
                            ' v depends only on the row, so all 5 columns of a row in temp1 hold
                            ' the same value.
                            Dim v As Double = 348.32 + -23 * i
                            temp11.Add(Round(v, 2))
                            Dim h As Double
                            If k = 0 Then
                                h = 853.33 + -14.663 * i
                            Else
                                ' Each later column subtracts 0.625 from the rounded value stored
                                ' for the previous column, so the rounding carries forward.
                                h = temp22(temp22.Count - 1) + (-0.625)
                            End If
                            temp22.Add(Round(h, 2))
                            ' H1 and h2 use the unrounded h. In row 0, h = 853.33 gives H1 = 65.42
                            ' and h2 = 856.37.
                            Dim H1 As Double = h / 60 * 4.6
                            temp33.Add(Round(H1, 2))
                            Dim h2 As Double = h + 3.042
                            temp44.Add(Round(h2, 2))
                        Next
                        temp1.Add(temp11)
                        temp2.Add(temp22)
                        temp3.Add(temp33)
                        temp4.Add(temp44)
                    Next

                    ' RowIndex must be 0 to 29 and ColumnIndex 0 to 4, or the lookup throws into
                    ' the empty Catch.
                    FirstTextBox.Text = CStr(temp1(Last_Solnetia.RowIndex)(Last_Solnetia.ColumnIndex))
                    SecondTextBox.Text = CStr(temp2(Last_Solnetia.RowIndex)(Last_Solnetia.ColumnIndex))
                    OffsetTextBox.Text = CStr(temp4(Last_Solnetia.RowIndex)(Last_Solnetia.ColumnIndex))
                    FourthTextBox.Text = CStr(temp3(Last_Solnetia.RowIndex)(Last_Solnetia.ColumnIndex))
                Else
                    ' At length 283.47 the difference term is zero, so the boxes show 188.14,
                    ' 169.61, 336.5 and 184.61.
                    FirstTextBox.Text = CStr(188.14 + (283.47 - CDbl(LengthTextBox.Text)) * 0.603)
                    SecondTextBox.Text = CStr(169.61 + (283.47 - CDbl(LengthTextBox.Text)) * 34.162)
                    ' Offset is read back from the text just written to SecondTextBox, so it
                    ' follows that box's formatting.
                    OffsetTextBox.Text = CStr(CDbl(SecondTextBox.Text) + 166.89)
                    FourthTextBox.Text = CStr(Round(184.61 + (283.47 - CDbl(LengthTextBox.Text)) * 0.42, 2))
                End If
                ' Runs only if every step above succeeded.
                Template(Me)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub ApplyPrimaryFlags(a As Object, b As EventArgs)
        ' Unchecking the primary option disables both dependent boxes but leaves their checked
        ' state unchanged.
        If PrimaryOptionCheckBox.Checked Then
            DisplayOptionCheckBox.Enabled = True
            GridOptionCheckBox.Enabled = True
        Else
            DisplayOptionCheckBox.Enabled = False
            GridOptionCheckBox.Enabled = False
        End If
    End Sub

    Private Sub ApplySecondaryFlags(a As Object, b As EventArgs)
        If SecondaryOptionCheckBox.Checked Then
            SnapOptionCheckBox.Enabled = True
            AxisOptionCheckBox.Enabled = True
            ' Checking forces ToolOptionCheckBox on. Unchecking does not clear it.
            ToolOptionCheckBox.Checked = True
        Else
            SnapOptionCheckBox.Enabled = False
            AxisOptionCheckBox.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The empty body lets the popup open with its default behavior.
    ''' </summary>
    Private Sub HandlePopupOpening(a As Object, b As PopupEventArgs)
    End Sub
End Class
