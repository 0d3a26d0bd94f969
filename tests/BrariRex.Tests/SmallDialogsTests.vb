Imports System.Reflection
Imports System.Windows.Forms
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Input

<Collection("WinForms")>
Public Class EditDimensionFormTests
    Private Shared Sub PressKey(form As EditDimensionForm, key As Keys)
        ' PressKey calls the form's private DimensionTextBox_KeyDown handler by reflection,
        ' passing the text box as sender, so a key is handled without showing the form or running
        ' a message loop.
        GetType(EditDimensionForm).GetMethod("DimensionTextBox_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {form.DimensionTextBox, New KeyEventArgs(key)})
    End Sub

    <Fact>
    Public Sub EnterStoresTheTypedDimension()
        Using form As New EditDimensionForm()
            form.DimensionTextBox.Text = "12.5"
            PressKey(form, Keys.Enter)
        End Using
        ' The result is read from the shared application settings after the form is disposed, so
        ' it rests only on what the Enter handler wrote to DimensionValue.
        Assert.Equal("12.5", Global.BrariRex.My.MySettings.Default.DimensionValue)
    End Sub

    ' The typed "exp" suffix is taken off before the value is stored.
    <Fact>
    Public Sub EnterStoresTheDimensionWithoutItsExpSuffix()
        Using form As New EditDimensionForm()
            form.DimensionTextBox.Text = "12.5exp"
            PressKey(form, Keys.Enter)
        End Using
        Assert.Equal("12.5", Global.BrariRex.My.MySettings.Default.DimensionValue)
    End Sub

    <Fact>
    Public Sub EscapeKeepsTheStoredDimension()
        ' A known value is stored first, so the assertion below shows that Escape left it
        ' untouched rather than writing "99".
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
    ' The terms show read-only; Confirm accepts them, and closing the window any other way declines.
    <Fact>
    Public Sub ShowAndAcceptIsTrueOnlyWhenConfirmed()
        Dim box As RichTextBox = Nothing
        ' While the modal dialog runs its loop, this timer checks every 100 ms for open
        ' TermsDialog windows, keeps the dialog's RichTextBox for the checks after it closes, and
        ' clicks its accept button. If the click sets no dialog result, the dialog is closed so
        ' the test cannot hang.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each d As TermsDialog In Application.OpenForms.OfType(Of TermsDialog)().ToList()
                                   box = d.Controls.OfType(Of RichTextBox)().Single()
                                   DirectCast(d.AcceptButton, Button).PerformClick()
                                   If d.DialogResult = DialogResult.None Then d.Close()
                               Next
                           End Sub
        t.Start()
        Try
            Assert.True(TermsDialog.ShowAndAccept("terms text"))
        Finally
            t.Dispose()
        End Try
        Assert.True(box.ReadOnly)
        Assert.Equal("terms text", box.Text)
        ' Starting at True means the assertion below shows the second call really returned False
        ' when the window was closed some other way.
        Dim accepted As Boolean = True
        ShownWindows.Closing(Sub() accepted = TermsDialog.ShowAndAccept("terms text"))
        Assert.False(accepted)
    End Sub
End Class

Public Class InteractiveCageTests
    Private Shared Function CagePoints() As Point3d()
        ' The 27 points form a 3×3×3 grid: x = i mod 3, y = (i \ 3) mod 3, z = i \ 9. For example,
        ' i = 14 gives (2, 1, 1).
        Return Enumerable.Range(0, 27).Select(Function(i) New Point3d(i Mod 3, (i \ 3) Mod 3, i \ 9)).ToArray()
    End Function

    <Fact>
    Public Sub MissingCageMeshStartsNothing()
        Dim doc As RhinoDoc = RhinoDoc.Create("")
        Assert.False(InteractiveCageModule.StartInteractiveCageEdit(doc, Nothing, Guid.Empty, CagePoints()))
        Assert.Equal(0, doc.Objects.Count)
    End Sub

    ' Where the document's cage points stand at each redraw.
    Private Class CageProbe
        Inherits Rhino.Display.DisplayConduit
        Public ReadOnly Seen As New List(Of Point3d())
        Protected Overrides Sub PostDrawObjects(e As Rhino.Display.DrawEventArgs)
            ' Each redraw records the locations of the document's point objects named
            ' "ControlCage".
            Seen.Add(e.RhinoDoc.Objects.Where(Function(o) o.Name = "ControlCage").Select(Function(o) DirectCast(o.Geometry, Point).Location).ToArray())
        End Sub
    End Class

    ' The cage points are added, the first is dragged to (1,0,0) and the points go on cancel. The
    ' drag works on the module's own copies: the caller's points and mesh stay as they were.
    <Fact>
    Public Sub EditLoopEndsOnCancelAndRemovesTheCagePoints()
        Dim doc As RhinoDoc = RhinoDoc.Create("")
        Dim points As Point3d() = CagePoints()
        Dim cage As New Mesh()
        cage.Vertices.Add(0, 0, 0)
        Dim probe As New CageProbe With {.Enabled = True}
        ' The script picks the cage point by name and gives (1,0,0) as the drag target. Once the
        ' script is spent, the edit loop ends.
        InputScript.Load({"ControlCage", "1,0,0"})
        Try
            Assert.True(InteractiveCageModule.StartInteractiveCageEdit(doc, cage, Guid.Empty, points))
        Finally
            ' The conduit is switched off even if the edit throws, so later redraws are not
            ' recorded.
            probe.Enabled = False
        End Try
        Dim moved As Point3d() = CagePoints()
        moved(0) = New Point3d(1, 0, 0)
        ' Three redraws are expected: the starting grid, the grid with point 0 moved to (1,0,0),
        ' and no points after they are removed.
        Assert.Equal({CagePoints(), moved, New Point3d() {}}, probe.Seen)
        Assert.Equal(0, doc.Objects.Count)
        Assert.Equal(CagePoints(), points)
        Assert.Equal(Point3d.Origin, CType(cage.Vertices(0), Point3d))
    End Sub
End Class
