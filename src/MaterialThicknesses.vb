''' <summary>
''' Reads material thicknesses from the form's text boxes and stores them as doubles on the shared
''' SingletonHolder455.Instance when the save button is clicked. Most boxes feed Bottom, box 45
''' feeds Last and box 43 feeds Insert. Parsing stops at the first text that is not a number. Once
''' every box parses, the Insert value is checked against DataTables limits and the form closes.
''' </summary>
Public Class MaterialThicknesses

    ''' <summary>
    ''' The property is passed ByRef, so Double.TryParse writes to the shared instance even when
    ''' parsing fails. A bad box is stored as 0, boxes read before it keep their new values, and
    ''' boxes after it keep their old ones.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        Dim xComponents As String = ThicknessBox20.Text
        If Double.TryParse(xComponents, SingletonHolder455.Instance.Bottom.Thickness20) = False Then  'check if value valid
            Exit Sub 'if value invalid excecute nothing.
        End If
        ' Boxes are read in this fixed order, not by number. For example, a bad box 9 leaves boxes
        ' 20 through 3 updated, sets 9 to 0, and leaves 1 through 43 unchanged.
        Dim xComponents0 As String = ThicknessBox24.Text
        If Double.TryParse(xComponents0, SingletonHolder455.Instance.Bottom.Thickness24) = False Then
            Exit Sub
        End If
        Dim xComponents1 As String = ThicknessBox14.Text
        If Double.TryParse(xComponents1, SingletonHolder455.Instance.Bottom.Thickness14) = False Then
            Exit Sub
        End If
        Dim xComponents2 As String = ThicknessBox19.Text
        If Double.TryParse(xComponents2, SingletonHolder455.Instance.Bottom.Thickness19) = False Then
            Exit Sub
        End If
        Dim xComponents3 As String = ThicknessBox22.Text
        If Double.TryParse(xComponents3, SingletonHolder455.Instance.Bottom.Thickness22) = False Then
            Exit Sub
        End If
        Dim xComponents4 As String = ThicknessBox17.Text
        If Double.TryParse(xComponents4, SingletonHolder455.Instance.Bottom.Thickness17) = False Then
            Exit Sub
        End If
        Dim xComponents5 As String = ThicknessBox11.Text
        If Double.TryParse(xComponents5, SingletonHolder455.Instance.Bottom.Thickness11) = False Then
            Exit Sub
        End If
        Dim xComponents6 As String = ThicknessBox7.Text
        If Double.TryParse(xComponents6, SingletonHolder455.Instance.Bottom.Thickness7) = False Then
            Exit Sub
        End If
        Dim xComponents7 As String = ThicknessBox5.Text
        If Double.TryParse(xComponents7, SingletonHolder455.Instance.Bottom.Thickness5) = False Then
            Exit Sub
        End If
        Dim xComponents8 As String = ThicknessBox3.Text
        If Double.TryParse(xComponents8, SingletonHolder455.Instance.Bottom.Thickness3) = False Then
            Exit Sub
        End If
        Dim xComponents9 As String = ThicknessBox9.Text
        If Double.TryParse(xComponents9, SingletonHolder455.Instance.Bottom.Thickness9) = False Then
            Exit Sub
        End If
        Dim xComponents10 As String = ThicknessBox1.Text
        If Double.TryParse(xComponents10, SingletonHolder455.Instance.Bottom.Thickness1) = False Then
            Exit Sub
        End If
        Dim xComponents11 As String = ThicknessBox35.Text
        If Double.TryParse(xComponents11, SingletonHolder455.Instance.Bottom.Thickness35) = False Then
            Exit Sub
        End If
        Dim xComponents12 As String = ThicknessBox32.Text
        If Double.TryParse(xComponents12, SingletonHolder455.Instance.Bottom.Thickness32) = False Then
            Exit Sub
        End If
        Dim xComponents13 As String = ThicknessBox30.Text
        If Double.TryParse(xComponents13, SingletonHolder455.Instance.Bottom.Thickness30) = False Then
            Exit Sub
        End If
        Dim xComponents14 As String = ThicknessBox28.Text
        If Double.TryParse(xComponents14, SingletonHolder455.Instance.Bottom.Thickness28) = False Then
            Exit Sub
        End If
        Dim xComponents15 As String = ThicknessBox40.Text
        If Double.TryParse(xComponents15, SingletonHolder455.Instance.Bottom.Thickness40) = False Then
            Exit Sub
        End If
        Dim xComponents16 As String = ThicknessBox38.Text
        If Double.TryParse(xComponents16, SingletonHolder455.Instance.Bottom.Thickness38) = False Then
            Exit Sub
        End If
        Dim xComponents17 As String = ThicknessBox45.Text
        ' Box 45 is the only value stored on Last instead of Bottom.
        If Double.TryParse(xComponents17, SingletonHolder455.Instance.Last.Thickness45) = False Then
            Exit Sub
        End If
        Dim xComponents18 As String = ThicknessBox43.Text
        If Double.TryParse(xComponents18, SingletonHolder455.Instance.Insert.Thickness43) = False Then
            Exit Sub
        End If
        ' VB's And evaluates both sides. A value exactly equal to GetDouble(13) is kept. Any other
        ' value below GetDouble(28) is raised to that limit; if it returned 2, an entry of 1.5
        ' would be stored as 2.
        If (SingletonHolder455.Instance.Insert.Thickness43 = DataTables.GetDouble(13)) = False And SingletonHolder455.Instance.Insert.Thickness43 < DataTables.GetDouble(28) Then
            SingletonHolder455.Instance.Insert.Thickness43 = DataTables.GetDouble(28)
            ' The message has empty text, takes its style from GetInt(0), and appears only when
            ' the value was raised.
            MsgBox("", CType(DataTables.GetInt(0), MsgBoxStyle))
        End If

        ' Reached only after every box parsed, so a bad entry leaves the form open with no
        ' message.
        Me.Close()
    End Sub

End Class
