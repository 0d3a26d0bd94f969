Imports System.Reflection
Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.UI

' OptionsForm.OptionCheckBoxHandlers's handlers of the boxes E, F and H, on the dialog the options command opens.
<Collection("UI")>
Public Class OptionsFormBoxesTests

    ' A user's click: a box toggles, then the control's Click handlers run.
    Private Shared Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ' F, H and I are the text fields the other pages fill with numbers: the handlers set their
    ' Enabled (the table's state, false while the tables read zero). Clicking F while E is
    ' unticked disables F with a message; unticking E disables F; clicking H disables H and I.
    ' Ticking and unticking C sets the grid's drawing options it governs (as .3 does with C), and
    ' unticking sets the first option's Checked to the table's state.
    <Fact>
    Public Sub TheBoxHandlersSetTheTextFieldsEnabledState()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.InsertActive = New Insert With {.IncludeInsert = True}
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsInitialized = True
                    Closing(Sub() s.Run("openbravotoroptions", New String() {}))
                    Dim f As OptionsForm = Assert.Single(Application.OpenForms.OfType(Of OptionsForm)().ToList())
                    Assert.Single(MessageBoxes(Closing(Sub() ClickOn(f.TextBox1))))
                    Assert.False(f.TextBox1.Enabled)
                    Assert.Empty(Closing(Sub() ClickOn(f.GridMidpoint_cbox)))
                    Assert.True(f.GridMidpoint_cbox.Checked)
                    Assert.Empty(Closing(Sub() ClickOn(f.GridMidpoint_cbox)))
                    Assert.False(f.GridMidpoint_cbox.Checked)
                    Assert.False(f.TextBox1.Enabled)
                    ClickOn(f.TextBox2)
                    Assert.False(f.TextBox2.Enabled)
                    Assert.False(f.balanceInfo_txt.Enabled)
                    f.GrdLineDraw_opt.Checked = True
                    Closing(Sub() ClickOn(f.GrdLockLine_cbox))
                    Closing(Sub() ClickOn(f.GrdLockLine_cbox))
                    Assert.False(f.GrdLockLine_cbox.Checked)
                    Assert.False(f.GrdLineDraw_opt.Checked)
                    Assert.False(f.InputTextBox.Enabled)
                Finally
                    For Each f As OptionsForm In Application.OpenForms.OfType(Of OptionsForm)().ToList()
                        f.Close()
                    Next
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
End Class
