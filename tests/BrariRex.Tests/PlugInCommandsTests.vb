Imports System.IO
Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.UI

' The commands of BrariRexPlugIn.vb and OpenPanel.vb, run by the host behind the licence check.
' The hidden tables give ""/0: a sphere radius of 0/0, edition names of "", a panel flag of False.
<Collection("UI")>
Public Class PlugInCommandsTests

    ' Runs a test behind the licence with fresh document settings and no licence type, and puts
    ' the plug-in data it touches back afterwards (the panel closed).
    Private Shared Sub Behind(test As Action(Of HostSession, BrariRexPlugIn))
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim last As Last = p.LastActive, insert As Insert = p.InsertActive, foot As Foot = p.ForefootActive
        Dim settings As DocumentSettings = p.CurrentDocumentSettings, licenceType As String = p.LicenceType
        Dim suspended As Boolean = p.IsSuspended
        p.CurrentDocumentSettings = New DocumentSettings
        p.LicenceType = Nothing
        Try
            BehindTheLicence.Run(Sub() test(s, p))
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
            p.LastActive = last : p.InsertActive = insert : p.ForefootActive = foot
            p.CurrentDocumentSettings = settings : p.LicenceType = licenceType : p.IsSuspended = suspended
        End Try
    End Sub

    ' The window the panel is shown in.
    Private Shared Function OpenedPanelWindow() As Control
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Panels.OpenPanel(BrariRexPanel.PanelId)
        Return BrariRexPlugIn.Instance.m_UserControl.Parent
    End Function

    ' Runs a command and closes the message boxes it shows; gives how many there were.
    Private Shared Function RunClosingMessages(s As HostSession, name As String, ByRef r As Result) As Integer
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        Dim shown As New List(Of Form)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
                                   shown.Add(f)
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            r = s.Run(name, New String() {})
        Finally
            t.Dispose()
        End Try
        Return shown.Count
    End Function

    Private Shared Function SelectedPoints(s As HostSession, ParamArray points As Point3d()) As Guid()
        Dim ids As Guid() = points.Select(Function(pt) s.Doc.Objects.AddPoint(pt)).ToArray()
        For Each id As Guid In ids
            s.Doc.Objects.Select(id)
        Next
        Return ids
    End Function

    ' OpenPanel

    <Fact>
    Public Sub OpenPanelOpensThePanelAndASecondRunClosesIt()
        Behind(Sub(s, p)
                   Panels.ClosePanel(BrariRexPanel.PanelId)
                   Assert.Equal(Result.Success, s.Run("OpenPanel", New String() {}))
                   Assert.True(Panels.IsPanelVisible(BrariRexPanel.PanelId))
                   Assert.NotNull(p.m_UserControl)
                   Assert.Equal(Result.Success, s.Run("OpenPanel", New String() {}))
                   Assert.False(Panels.IsPanelVisible(BrariRexPanel.PanelId))
                   Assert.Null(p.m_UserControl)
               End Sub)
    End Sub

    ' CreateUpperBodies

    <Fact>
    Public Sub CreateUpperBodiesGoesThroughTheSelectedPointsButItsHiddenRadiusMakesNoValidSphere()
        Behind(Sub(s, p)
                   Dim window As Control = OpenedPanelWindow()
                   p.IsSuspended = True
                   SelectedPoints(s, New Point3d(1, 2, 3), New Point3d(10, 0, 0))
                   Assert.Equal(Result.Success, s.Run("CreateUpperBodies", New String() {}))
                   Assert.Null(s.LastException)
                   ' The radius is the shank value over a table factor, 0/0 here: the host adds no sphere.
                   Assert.Equal(2, s.Doc.Objects.Count)
                   Assert.False(p.IsSuspended)
                   Assert.False(window.Enabled)
                   ' A selected line is not a point and is passed over.
                   s.Doc.Objects.Select(s.Doc.Objects.AddLine(New Point3d(0, 0, 0), New Point3d(5, 0, 0)))
                   Assert.Equal(Result.Success, s.Run("CreateUpperBodies", New String() {}))
                   Assert.Null(s.LastException)
                   Assert.Equal(3, s.Doc.Objects.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub CreateUpperBodiesWhileEditingSaysSoAndReadsNoSelection()
        Behind(Sub(s, p)
                   Dim window As Control = OpenedPanelWindow()
                   p.CurrentDocumentSettings.CurrentlyEditing = True
                   p.IsSuspended = True
                   s.Doc.Objects.Select(s.Doc.Objects.AddLine(New Point3d(0, 0, 0), New Point3d(5, 0, 0)))
                   Dim r As Result
                   Assert.Equal(1, RunClosingMessages(s, "CreateUpperBodies", r))
                   ' It stops before the selection, so the line is not read.
                   Assert.Equal(Result.Success, r)
                   Assert.Null(s.LastException)
                   ' The two state calls run before the busy check.
                   Assert.False(p.IsSuspended)
                   Assert.False(window.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CreateUpperBodiesWithAnotherLicenceTypeSaysSoBeforeAnyStateCall()
        Behind(Sub(s, p)
                   p.LicenceType = "Trial"
                   p.IsSuspended = True
                   SelectedPoints(s, New Point3d(1, 2, 3))
                   Dim r As Result
                   Assert.Equal(1, RunClosingMessages(s, "CreateUpperBodies", r))
                   Assert.Equal(Result.Success, r)
                   ' No panel is open: the panel call would have failed, so it was never reached.
                   Assert.Null(s.LastException)
                   Assert.True(p.IsSuspended)
               End Sub)
    End Sub

    ' AddSandalGroove

    <Fact>
    Public Sub AddSandalGrooveRunsTheStateCallsAndLeavesTheDocument()
        Behind(Sub(s, p)
                   Dim window As Control = OpenedPanelWindow()
                   p.IsSuspended = True
                   Dim r As Result
                   Assert.Equal(0, RunClosingMessages(s, "AddSandalGroove", r))
                   Assert.Equal(Result.Success, r)
                   Assert.False(p.IsSuspended)
                   Assert.False(window.Enabled)
                   Assert.Equal(0, s.Doc.Objects.Count)
                   ' While editing it is busy: it says so after the state calls.
                   p.CurrentDocumentSettings.CurrentlyEditing = True
                   p.IsSuspended = True
                   Assert.Equal(1, RunClosingMessages(s, "AddSandalGroove", r))
                   Assert.Equal(Result.Success, r)
                   Assert.False(p.IsSuspended)
               End Sub)
    End Sub

    ' AddMetpad

    <Fact>
    Public Sub AddMetpadStopsWhereTheProjectionOntoTheInsertIsEmpty()
        Behind(Sub(s, p)
                   Dim window As Control = OpenedPanelWindow()
                   p.IsSuspended = True
                   Dim top As Brep = Brep.CreateFromBox(New BoundingBox(New Point3d(0, -40, 0), New Point3d(250, 40, 5)))
                   p.LastActive = New Last With {.CLbm = New Line(New Point3d(180, -40, 10), New Point3d(180, 40, 10)).ToNurbsCurve(),
                                                 .CLbl = New Line(New Point3d(170, 40, 10), New Point3d(170, -40, 10)).ToNurbsCurve()}
                   p.InsertActive = New Insert With {.InsertTop = top, .InsertTopID = s.Doc.Objects.AddBrep(top)}
                   p.ForefootActive = New Foot With {.Length = 250}
                   ' Projecting onto the insert is the host's modelling: the stand-in finds no curve.
                   Assert.Equal(Result.Failure, s.Run("AddMetpad", New String() {}))
                   Assert.Null(s.LastException)
                   Assert.Same(top, p.InsertActive.InsertTop)
                   Assert.Equal(1, s.Doc.Objects.Count)
                   ' Redraw is set back by the paired call, whose flag is hidden in the table (False here).
                   Assert.False(s.Doc.Views.RedrawEnabled)
                   Assert.False(p.IsSuspended)
                   Assert.False(window.Enabled)
               End Sub)
    End Sub

    ' DeactivatebravoTor

    <Fact>
    Public Sub DeactivationRefusedByTheServerStillClearsTheLicenceAndItsStoredKey()
        Behind(Sub(s, p)
                   Dim keyEntry As String = StringTable.sus(19497)
                   p.Settings.SetString(keyEntry, "KEY-1")
                   Dim output As New StringWriter()
                   Dim console As TextWriter = System.Console.Out
                   System.Console.SetOut(output)
                   Dim r As Result
                   Try
                       r = s.Run("DeactivatebravoTor", New String() {})
                   Finally
                       System.Console.SetOut(console)
                   End Try
                   Assert.Equal(Result.Success, r)
                   Assert.False(p.IsLicenseValid)
                   Assert.Equal(StringTable.sus(26125), p.LicenceType)
                   Assert.Equal(StringTable.sus(26125), p.Settings.GetString(keyEntry))
                   Assert.Equal(StringTable.sus(26023) & Environment.NewLine, output.ToString())
               End Sub)
    End Sub

    <Fact>
    Public Sub DeactivationOfAnUnknownLicenceTypeChangesNothing()
        Behind(Sub(s, p)
                   Dim keyEntry As String = StringTable.sus(19497)
                   p.Settings.SetString(keyEntry, "KEY-2")
                   p.LicenceType = "Trial"
                   Assert.Equal(Result.Success, s.Run("DeactivatebravoTor", New String() {}))
                   Assert.True(p.IsLicenseValid)
                   Assert.Equal("Trial", p.LicenceType)
                   Assert.Equal("KEY-2", p.Settings.GetString(keyEntry))
               End Sub)
    End Sub

End Class
