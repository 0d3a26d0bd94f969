' Shows the given terms text read-only in a modal form and reports whether the user confirmed it.
' Confirm closes the form with OK, while Decline or Escape closes it with Cancel. Save writes the
' shown text to a file and leaves the form open. ShowAndAccept creates the form, shows it and
' disposes of it in one call.
Partial Public Class TermsDialog

    Public Sub New(termsText As String)
        Text = ChrW(&H5E97) & "관" & ChrW(&HD2B4) & ChrW(&HC9C0) & " "
        Size = New System.Drawing.Size(700, 800)
        StartPosition = FormStartPosition.CenterScreen

        ' Setting DetectUrls to False keeps any link-like text as plain, unclickable text.
        _termsText = New RichTextBox With {
                                .ReadOnly = True,
                                .Multiline = True,
                                .Dock = DockStyle.Fill,
                                .ScrollBars = RichTextBoxScrollBars.Vertical,
                                .Text = termsText,
                                .Font = SolnetiaSuite.GetUiFont(),
                                .BackColor = SystemColors.Window,
                                .DetectUrls = False
                            }
        Controls.Add(_termsText)

        ' With RightToLeft flow, the first button added (Confirm) sits at the right edge, followed
        ' by Decline and then Save.
        Dim pnlbtns As New FlowLayoutPanel() With {
            .Dock = DockStyle.Bottom,
            .Height = 54,
            .FlowDirection = FlowDirection.RightToLeft
        }

        _btnAccept = New Button With {
            .Text = "Confirm",
            .DialogResult = DialogResult.OK
        }
        _btnDecline = New Button With {
            .Text = "Decline",
            .DialogResult = DialogResult.Cancel
        }

        ' Save has no DialogResult, so clicking it does not close the dialog.
        _btnSave = New Button With {.Text = "Save..."}
        AddHandler _btnSave.Click, AddressOf btnSave_Click

        pnlbtns.Controls.AddRange({_btnAccept, _btnDecline, _btnSave})
        Controls.Add(pnlbtns)

        ' Enter triggers Confirm and Escape triggers Decline.
        AcceptButton = _btnAccept
        CancelButton = _btnDecline
    End Sub

    Public Shared Function ShowAndAccept(termsText As String) As Boolean
        Using form As New TermsDialog(termsText)
            ' Closing the window from its title bar gives Cancel, so the function returns False.
            Return form.ShowDialog() = DialogResult.OK
        End Using
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs)
        Using saveFileDialog As New SaveFileDialog With {
            .Title = "Save Terms of Conditions",
            .Filter = ".txt | *.txt"
        }
        ' If the user cancels the file picker, nothing is written.
        Dim ret As Boolean = saveFileDialog.ShowDialog() = DialogResult.OK
        If Not ret Then
            Return
        End If
        System.IO.File.WriteAllText(saveFileDialog.FileName, _termsText.Text)
        End Using
    End Sub
End Class
