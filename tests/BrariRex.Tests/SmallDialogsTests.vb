Imports System.Reflection
Imports System.Windows.Forms
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Input

<Collection("WinForms")>
Public Class EditDimensionFormTests
    Private Shared Sub PressKey(form As EditDimensionForm, key As Keys)
        GetType(EditDimensionForm).GetMethod("DimensionTextBox_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {form.DimensionTextBox, New KeyEventArgs(key)})
    End Sub

    <Fact>
    Public Sub EnterStoresTheTypedDimension()
        Using form As New EditDimensionForm()
            form.DimensionTextBox.Text = "12.5"
            PressKey(form, Keys.Enter)
        End Using
        Assert.Equal("12.5", Global.BrariRex.My.MySettings.Default.DimensionValue)
    End Sub

    <Fact>
    Public Sub EscapeKeepsTheStoredDimension()
        Global.BrariRex.My.MySettings.Default.DimensionValue = "7"
        Using form As New EditDimensionForm()
            form.DimensionTextBox.Text = "99"
            PressKey(form, Keys.Escape)
        End Using
        Assert.Equal("7", Global.BrariRex.My.MySettings.Default.DimensionValue)
    End Sub
End Class

<Collection("WinForms")>
Public Class TermsDialogTests
    <Fact>
    Public Sub ShowsTheTermsReadOnlyWithConfirmAndDecline()
        Using dialog As New TermsDialog("terms text")
            Dim box As RichTextBox = dialog.Controls.OfType(Of RichTextBox)().Single()
            Assert.True(box.ReadOnly)
            Assert.Equal("terms text", box.Text)
            Assert.Equal(DialogResult.OK, DirectCast(dialog.AcceptButton, Button).DialogResult)
            Assert.Equal(DialogResult.Cancel, DirectCast(dialog.CancelButton, Button).DialogResult)
        End Using
    End Sub
End Class

<Collection("WinForms")>
Public Class OptionsAndMainFormTests
    <Fact>
    Public Sub OptionsFormOpensWithItsPagesAndKeepsItsFlags()
        Using form As New OptionsForm()
            Assert.Equal(5, form.TabControl1.TabPages.Count)
            Assert.Same(form.TabPage1, form.GrdLine_cbox.Parent)
            Assert.False(form.IncludeBottomWasTrue)
            form.IncludeBottomWasTrue = True
            Assert.True(form.IncludeBottomWasTrue)
        End Using
    End Sub

    <Fact>
    Public Sub MainFormGroupsItsOptionButtonsInPanels()
        Using form As New MainForm()
            Assert.Same(form._panel1, form._radioButton1.Parent)
            Assert.Same(form._panel1, form._radioButton3.Parent)
            Assert.Same(form, form._textBox1.Parent)
            Assert.Equal(7, form.ContextMenuStrip.Items.Count)
        End Using
    End Sub
End Class

Public Class InteractiveCageTests
    Private Shared Function CagePoints() As Point3d()
        Return Enumerable.Range(0, 27).Select(Function(i) New Point3d(i Mod 3, (i \ 3) Mod 3, i \ 9)).ToArray()
    End Function

    <Fact>
    Public Sub MissingCageMeshStartsNothing()
        Dim doc As RhinoDoc = RhinoDoc.Create("")
        Assert.False(InteractiveCageModule.StartInteractiveCageEdit(doc, Nothing, Guid.Empty, CagePoints()))
        Assert.Equal(0, doc.Objects.Count)
    End Sub

    <Fact>
    Public Sub EditLoopEndsOnCancelAndRemovesTheCagePoints()
        Dim doc As RhinoDoc = RhinoDoc.Create("")
        InputScript.Load({"ControlCage", "1,0,0"})
        Assert.True(InteractiveCageModule.StartInteractiveCageEdit(doc, New Mesh(), Guid.Empty, CagePoints()))
        Assert.Equal(0, doc.Objects.Count)
    End Sub
End Class
