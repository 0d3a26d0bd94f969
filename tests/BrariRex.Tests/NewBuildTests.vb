Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI
Imports System.Windows.Forms

' A new last from the start (NewBuild, NewBuildScriptable, Establish, RebuildFootwear,
' PrintPrepOrthotics) through the host session, and the main form's handlers, behind the licence
' check.
<Collection("UI")>
Public Class NewBuildTests
    Implements IDisposable

    ' A test here leaves the plug-in as the other tests expect to find it: not initialized, with
    ' the feet it had (the new build creates the holders that are missing).
    Private ReadOnly _feet As Foot() = If(BrariRexPlugIn.Instance Is Nothing, Nothing, New Foot() {BrariRexPlugIn.Instance.ForefootActive, BrariRexPlugIn.Instance.ForefootPrototype})

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        If p Is Nothing Then Return
        p.IsInitialized = False
        If _feet IsNot Nothing Then
            p.ForefootActive = _feet(0)
            p.ForefootPrototype = _feet(1)
        End If
    End Sub

    ' Runs a command with the panel open; returns the windows it showed (closed), the main form
    ' left open is closed too.
    Private Shared OpenedForms As New List(Of MainForm)

    Private Shared Function RunWithPanel(s As HostSession, name As String, Optional answers As String() = Nothing) As List(Of Shown)
        OpenedPanel()
        Try
            Return Closing(Sub() If answers Is Nothing Then s.Run(name) Else s.Run(name, answers))
        Finally
            OpenedForms.Clear()
            For Each f As MainForm In Application.OpenForms.OfType(Of MainForm)().ToList()
                OpenedForms.Add(f)
                f.Close()
            Next
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Function

    ' The job: a new build replaces the plug-in's last, insert and bottom with new ones, keeps a
    ' clone of each as its backup, and opens the main form with the new last's values.
    <Fact>
    Public Sub NewBuildStartsANewLastInsertAndBottom()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.LastActive = New Last() With {.Length = 270}
                Dim oldLast As Last = p.LastActive
                RunWithPanel(s, "NewBuild")
                Assert.Null(s.LastException)
                Assert.NotSame(oldLast, p.LastActive)
                Assert.Equal(0, p.LastActive.Length)
                Assert.NotNull(p.InsertActive)
                Assert.NotNull(p.BottomActive)
                Assert.NotSame(p.LastActive, p.LastActiveBackup)
                Assert.NotSame(p.InsertActive, p.InsertActiveBackup)
                Assert.NotSame(p.BottomActive, p.SupportActiveBackup)
                Dim form As MainForm = Assert.Single(OpenedForms)
                Assert.Equal("0", form._textBox1.Text)
            End Sub)
    End Sub

    ' A plug-in that has already been initialized, with new parts.
    Private Shared Function Ready(s As HostSession) As BrariRexPlugIn
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.BottomActive = New Bottom()
        p.IsInitialized = True
        Return p
    End Function

    Private Shared Function RunOnPanel(s As HostSession, name As String, answers As String(), Optional ByRef result As Result = Result.Nothing) As List(Of Shown)
        OpenedPanel()
        Dim r As Result
        Try
            Return Closing(Sub() r = s.Run(name, answers))
        Finally
            result = r
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Function

    ' The scriptable new build takes only the licence types its table names; any other gets a
    ' message and the design stays as it was.
    <Fact>
    Public Sub NewBuildScriptableRefusesAnotherLicenceTypeWithItsMessage()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                Dim last As Last = p.LastActive
                p.LicenceType = "Trial"
                Try
                    Dim shown As List(Of Shown) = RunOnPanel(s, "NewBuildScriptable", New String() {})
                    Assert.Single(MessageBoxes(shown))
                    Assert.Same(last, p.LastActive)
                Finally
                    p.LicenceType = Nothing
                End Try
            End Sub)
    End Sub

    ' Rebuilding the footwear first probes the last's patched body; with no last the probe fails
    ' and the command ends there with the table's code (Success), before it asks for a measure or
    ' writes the settings (the editing flag it clears next stays on). In another tool than the
    ' one the table names it does not bind the panel's list first. (With a last it runs the main
    ' form's build, which never ends while the tables read zero: no test runs it.)
    <Fact>
    Public Sub RebuildFootwearWithoutALastStopsAtItsProbe()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                p.LastActive = Nothing
                p.LicenceType = "Trial"
                p.CurrentDocumentSettings.CurrentlyEditing = True
                p.IsSuspended = True
                Try
                    Dim r As Result
                    Assert.Empty(RunOnPanel(s, "RebuildFootwear", New String() {"12"}, r))
                    Assert.Equal(Result.Success, r)
                    Assert.Null(s.LastException)
                    Assert.Equal(1, Rhino.Input.InputScript.Count)
                    Assert.True(p.CurrentDocumentSettings.CurrentlyEditing)
                    Assert.False(p.IsSuspended)
                Finally
                    p.LicenceType = Nothing
                    p.LastActive = New Last()
                    p.CurrentDocumentSettings.CurrentlyEditing = False
                End Try
            End Sub)
    End Sub

    ' Establishing needs a last whose morph credit is used (the command's test for a last):
    ' without it, it says so and stores no foot body.
    <Fact>
    Public Sub EstablishWithoutALastShowsItsMessage()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                p.LastActive.MorphCreditUsed = False
                Dim shown As List(Of Shown) = RunOnPanel(s, "Establish", New String() {""})
                Assert.Single(MessageBoxes(shown))
                Assert.Null(p.LastActive.BL)
            End Sub)
    End Sub

    ' Establishing on a picked foot body: the body goes into the last's slot that its trim and
    ' ankle flags choose (neither: the plain body), and the last's reference curves are read back
    ' from the document by their ids. Pulling the reference curve onto the base plane is modelling
    ' only the CAD system does (the stand-in gives no curve), so the command ends there.
    <Fact>
    Public Sub EstablishStoresThePickedFootAndReadsTheReferenceCurves()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                Dim last As Last = p.LastActive
                last.MorphCreditUsed = True
                Dim foot As Brep = Brep.CreateFromBox(New BoundingBox(New Point3d(0, -40, 0), New Point3d(260, 40, 80)))
                s.Doc.Objects.AddBrep(foot, New ObjectAttributes() With {.Name = "foot"})
                last.CLbID = s.Doc.Objects.AddCurve(New Line(New Point3d(0, 0, 0), New Point3d(250, 0, 0)).ToNurbsCurve())
                last.CLbmID = s.Doc.Objects.AddCurve(New Line(New Point3d(0, -5, 0), New Point3d(240, -5, 0)).ToNurbsCurve())
                last.CLblID = s.Doc.Objects.AddCurve(New Line(New Point3d(0, 10, 0), New Point3d(230, 10, 0)).ToNurbsCurve())
                last.CLbfID = s.Doc.Objects.AddCurve(New Line(New Point3d(0, 5, 0), New Point3d(250, 5, 0)).ToNurbsCurve())
                RunOnPanel(s, "Establish", New String() {"", "foot"})
                Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                Assert.NotNull(last.BL)
                Assert.Null(last.BLIA)
                Assert.Equal(250, last.CLb.GetLength(), 6)
                Assert.Equal(250, last.CLbf.GetLength(), 6)
                Assert.Equal(240, last.CLbm.GetLength(), 6)
                Assert.Equal(230, last.CLbl.GetLength(), 6)
            End Sub)
    End Sub

    ' The orthotics' print preparation runs PrintPrepOrthotic, found by its id and run by its name;
    ' that name is a hidden-table entry (empty here), so it cannot be run and the command fails
    ' without running anything.
    <Fact>
    Public Sub PrintPrepOrthoticsFailsWhereItsCommandHasNoName()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Assert.Equal(Result.Failure, s.Run("PrintPrepOrthotics", New String() {}))
                Assert.Null(s.LastException)
            End Sub)
    End Sub

    Private Shared Sub Raise(c As System.Windows.Forms.Control, method As String)
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' The main form's build button takes the typed allowances into the last: each section's total
    ' is its sock part (the sock thickness times the table's factor) plus the typed space, shown
    ' rounded beside it.
    <Fact>
    Public Sub MainFormBuildButtonTotalsTheTypedAllowances()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                Using f As New MainForm()
                    f.Show()
                    For Each box As TextBox In New TextBox() {f._textBox11, f._textBox13, f._textBox15, f._textBox17, f._textBox19, f._textBox20, f._textBox22, f._textBox23, f._textBox24}
                        box.Text = "0"
                    Next
                    f._textBox13.Text = "3.5"
                    f._textBox19.Text = "7"
                    f._textBox20.Text = "1.25"
                    f._button1.PerformClick()
                    Assert.Equal(3.5, p.LastActive.AllowanceHeelWidthSpace)
                    Assert.Equal(3.5, p.LastActive.AllowanceHeelWidth)
                    Assert.Equal(8.25, p.LastActive.AllowanceBallGirth)
                    Assert.Equal("8", f._label7.Text)
                End Using
            End Sub)
    End Sub

    ' A section that does not parse is stored as parsing leaves it, and the build stops there: the
    ' sections after it and all totals keep their values.
    <Fact>
    Public Sub MainFormBuildStopsAtASectionThatDoesNotParse()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                p.LastActive.AllowanceLengthAnteriorSpace = 4
                p.LastActive.AllowanceHeelWidth = 9
                Using f As New MainForm()
                    f.Show()
                    f._textBox11.Text = "0"
                    f._textBox13.Text = "2"
                    f._textBox15.Text = "wide"
                    f._textBox17.Text = "6"
                    f._button1.PerformClick()
                    Assert.Equal(2, p.LastActive.AllowanceHeelWidthSpace)
                    Assert.Equal(0, p.LastActive.AllowanceBallWidthSpace)
                    Assert.Equal(4, p.LastActive.AllowanceLengthAnteriorSpace)
                    Assert.Equal(9, p.LastActive.AllowanceHeelWidth)
                End Using
            End Sub)
    End Sub

    ' Leaving an entry box gives its value to the last. A value that does not parse is stored as
    ' parsing leaves it (0) and the form stays as it is; a value that parses takes the form into
    ' the design (its build): the section totals follow, and with no foot in session the last's
    ' length is fitted to the foot's again.
    <Fact>
    Public Sub MainFormEntryBoxGivesItsValueToTheLast()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                Using f As New MainForm()
                    f.Show()
                    For Each box As TextBox In New TextBox() {f._textBox11, f._textBox13, f._textBox15, f._textBox17, f._textBox19, f._textBox20, f._textBox22, f._textBox23, f._textBox24}
                        box.Text = "0"
                    Next
                    p.ForefootActive = New Foot() With {.Length = 250}
                    p.LastActive.Length = 240
                    f._textBox13.Text = "1.5"
                    f._textBox1.Text = "long"
                    Raise(f._textBox1, "OnLeave")
                    Assert.Equal(0, p.LastActive.Length)
                    Assert.Equal(0, p.LastActive.AllowanceHeelWidth)
                    f._textBox1.Text = "254.5"
                    Raise(f._textBox1, "OnLeave")
                    Assert.Equal(1.5, p.LastActive.AllowanceHeelWidth)
                    Assert.Equal(250, p.LastActive.Length)
                End Using
            End Sub)
    End Sub

    ' Choosing a width in the main form gives the last its size: the type list's first entry (the
    ' one every list starts with) means no size.
    <Fact>
    Public Sub MainFormWidthChoiceWithoutATypeClearsTheSize()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                p.LastActive.SizeIndex = 7
                Using f As New MainForm()
                    f.Show()
                    f._comboBox3.Items.Add("E")
                    f._comboBox3.SelectedIndex = 0
                    Assert.Equal(-1, p.LastActive.SizeIndex)
                End Using
            End Sub)
    End Sub
End Class
