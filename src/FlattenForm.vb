Public Class FlattenForm
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Dim orthoLast As Last
        orthoLast = Scripts.Ortho.Last
        ' CDbl throws on empty or non-numeric text, so a message is shown and nothing is set then;
        ' the depth is parsed with the current culture.
        Try
            orthoLast.FlattenDepth = CDbl(TextBox1.Text)
        Catch ex As InvalidCastException
            MsgBox("Error: The flatten depth must be a number.")
            Exit Sub
        End Try

        ' Buttons in one group box exclude each other and one starts checked, so exactly one
        ' branch runs.
        If RadioButton7.Checked Then
            orthoLast.MedialWall = "Valgus"
        ElseIf RadioButton4.Checked Then
            orthoLast.MedialWall = "Dome"
        ElseIf RadioButton3.Checked Then
            orthoLast.MedialWall = "TopHat"
        ElseIf RadioButton5.Checked Then
            orthoLast.MedialWall = "HCF6"
        ElseIf RadioButton6.Checked Then
            orthoLast.MedialWall = "Varus"
        End If

        If RadioButton8.Checked Then
            orthoLast.LateralWall = "Valgus"
        ElseIf RadioButton1.Checked Then
            orthoLast.LateralWall = "Dome"
        ElseIf RadioButton17.Checked Then
            orthoLast.LateralWall = "TopHat"
        ElseIf RadioButton2.Checked Then
            orthoLast.LateralWall = "HCF6"
        ElseIf RadioButton9.Checked Then
            orthoLast.LateralWall = "Varus"
        End If

        Scripts.Views.Redraw()

        Settings.SetBool("FlattenWindowPos", True)
    End Sub

    Private Sub Button_Cancel_Click(sender As Object, e As EventArgs) Handles Button_Cancel.Click
        Dim orthoBottom As Bottom
        orthoBottom = Scripts.Ortho.Bottom
        ' Only the lateral wall of the bottom is set, using style names ending in "Bottom". As on
        ' OK, a depth that is no number shows a message and sets nothing.
        Try
            orthoBottom.FlattenDepth = CDbl(TextBox2.Text)
        Catch ex As InvalidCastException
            MsgBox("Error: The flatten depth must be a number.")
            Exit Sub
        End Try

        If RadioButton13.Checked Then
            orthoBottom.LateralWall = "ValgusBottom"
        ElseIf RadioButton11.Checked Then
            orthoBottom.LateralWall = "DomeBottom"
        ElseIf RadioButton14.Checked Then
            orthoBottom.LateralWall = "TopHatBottom"
        ElseIf RadioButton10.Checked Then
            orthoBottom.LateralWall = "HCF6Bottom"
        ElseIf RadioButton12.Checked Then
            orthoBottom.LateralWall = "VarusBottom"
        End If

        Scripts.Views.Redraw()

        ' An invalid bottom keeps the new values but the setting is not saved.
        If Scripts.Ortho.Bottom.IsValid = False Then
            MsgBox("Error: The bottom of the orthotic is not valid.")
        Else
            Settings.SetBool("FlattenBottomPos", True)
        End If
    End Sub
End Class
