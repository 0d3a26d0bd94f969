' Event handlers for a print-prep form. ValidatePrintSettings writes the numeric value and the
' chosen radio option into a shared Bottom object. It then runs ExitHandler on the active Rhino
' document and either shows a message or runs a Rhino script. The remaining handlers open links or
' toggle controls from checkbox state.
Imports Rhino

Partial Public Class PrintPrepForm
    Inherits Form

    Private Sub ValidatePrintSettings(sender As Object, e As EventArgs)
        ' Bottom comes from shared holders, so values set here reach later code that uses the same
        ' instance.
        Dim bottomForm As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())
        bottomForm.PrintValue = CInt(NumericUpDownPrintValue.Value)
        ' The first checked option wins; if none is checked, PrintMode keeps its previous value.
        Dim firstOptionChecked As Boolean = RadioButtonOption1.Checked
        If firstOptionChecked Then
            bottomForm.PrintMode = ""
        ElseIf RadioButtonOption2.Checked Then
            bottomForm.PrintMode = ""
        ElseIf RadioButtonOption3.Checked Then
            bottomForm.PrintMode = ""
        ElseIf RadioButtonOption4.Checked Then
            bottomForm.PrintMode = ""
        ElseIf RadioButtonOption5.Checked Then
            bottomForm.PrintMode = ""
        End If
        ExitHandler.Run(RhinoDoc.ActiveDoc)
        ' Bottom is fetched again after ExitHandler.Run; a False result shows the message box
        ' instead of running the script.
        If BrepExistenceCheck.Exists(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())) = False Then
            MsgBox("", MsgBoxStyle.OkOnly, "")
        Else
            RhinoApp.RunScript("", True)
        End If
    End Sub

    Private Sub IdleHandler(sender As Object, e As EventArgs)
    End Sub

    Private Sub OpenLinkInBrowser(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' With UseShellExecute the link data is opened by the system's default handler; LinkData
        ' of Nothing would fail at ToString.
        Dim startInfo As ProcessStartInfo = New ProcessStartInfo(e.Link.LinkData.ToString())
        startInfo.UseShellExecute = True
        Process.Start(startInfo)
    End Sub

    Private Sub PreparePrintOutput(sender As Object, e As EventArgs)
        ExitHandler.Run(RhinoDoc.ActiveDoc)
        ' The main form is shown again before the script runs.
        My.Forms.MainForm.Visible = True
        RhinoApp.RunScript("", True)
    End Sub

    Private Sub SyncEnabledState(sender As Object, e As EventArgs)
        If CheckBoxEnableOptions.Checked = False Then
            GroupBoxOptions.Enabled = False
        Else
            GroupBoxOptions.Enabled = True
        End If
    End Sub

    Private Sub SyncPrintOptionState(sender As Object, e As EventArgs)
        If CheckBoxUseDefaultPrinter.Checked Then
            ButtonPrintOptions.Enabled = False
        Else
            ButtonPrintOptions.Enabled = True
        End If
    End Sub

    Private Sub ConfigurePrinter(sender As Object, e As EventArgs)
        If CheckBoxUseDefaultPrinter.Checked Then
            ' The name is cleared before the box is disabled, so no stale printer name remains.
            TextBoxPrinterName.Text = ""
            TextBoxPrinterName.Enabled = False
        Else
            TextBoxPrinterName.Enabled = True
        End If
    End Sub
End Class
