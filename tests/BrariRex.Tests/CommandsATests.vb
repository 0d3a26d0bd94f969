Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.UI

' Commands A to E, run by the host behind the licence check: what each does after it.
<Collection("UI")>
Public Class CommandsATests

    ''' <summary>The message boxes the last run showed, as "caption|text"; each is closed as it shows.</summary>
    Friend Shared ReadOnly Shown As New List(Of String)
    ''' <summary>Whether the panel's window was enabled when the last run ended.</summary>
    Friend Shared PanelEnabled As Boolean

    Friend Shared Function Setup() As HostSession
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.BottomActive = New Bottom()
        p.CurrentDocumentSettings = New DocumentSettings()
        p.LicenceType = Nothing
        Return s
    End Function

    ''' <summary>Runs a command behind the licence check with the plug-in suspended and its panel open in a disabled window.</summary>
    Friend Shared Function RunBehind(s As HostSession, name As String, ParamArray answers As String()) As Result
        Return RunBehindFrom(s, False, name, answers)
    End Function

    ''' <summary>Runs a command behind the licence check with the plug-in suspended and its panel open in a window enabled or not.</summary>
    Friend Shared Function RunBehindFrom(s As HostSession, panelEnabledBefore As Boolean, name As String, ParamArray answers As String()) As Result
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Panels.OpenPanel(BrariRexPanel.PanelId)
        Dim window As Control = p.m_UserControl.Parent
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        window.Enabled = panelEnabledBefore
        p.IsSuspended = True
        Shown.Clear()
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
                                   Dim text As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   Shown.Add(f.Text & "|" & If(text Is Nothing, "", CStr(text.GetValue(f))))
                                   f.Close()
                               Next
                           End Sub
        Dim r As Result
        t.Start()
        Try
            BehindTheLicence.Run(Sub() r = s.Run(name, answers))
        Finally
            t.Stop()
            PanelEnabled = window.Enabled
            window.Enabled = True
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
        Return r
    End Function

    <Fact>
    Public Sub BuildInsertEndsTheSuspensionAndEnablesThePanel()
        Dim s As HostSession = Setup()
        Assert.Equal(Result.Success, RunBehind(s, "solnetiaBuildInsert"))
        Assert.False(BrariRexPlugIn.Instance.IsSuspended)
        Assert.True(PanelEnabled)
        Assert.Empty(Shown)
        Assert.Equal(0, s.Doc.Objects.Count)
    End Sub

    ' Each command ends the suspension and enables the panel before it looks at the pending edit,
    ' so both hold when a pending edit then stops it, before any prompt.
    <Theory>
    <InlineData("solnetiaBuildInsert", Nothing, "The license is not valid.")>
    <InlineData("podoblendsurfacetosurface", Nothing, "The license is not valid.")>
    <InlineData("SolnetiaAnalyzePlantarFootScan", Nothing, "The license is not valid.")>
    <InlineData("CreateHeelParts", "admin", "The previous operation has not been completed.")>
    <InlineData("ExportbravoTor", Nothing, "")>
    Public Sub PendingEditStopsTheCommandWithAMessage(name As String, login As String, message As String)
        Dim s As HostSession = Setup()
        BrariRexPlugIn.Instance.LicenceType = login
        BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing = True
        Assert.Equal(Result.Failure, RunBehind(s, name, "x"))
        Assert.Equal(1, InputScript.Count)
        Assert.Equal(message, Assert.Single(Shown).Split("|"c)(1))
        Assert.False(BrariRexPlugIn.Instance.IsSuspended)
        Assert.True(PanelEnabled)
        Assert.Equal(0, s.Doc.Objects.Count)
    End Sub

    ' The selection filter is a hidden-table entry (0: any object, as in the host), so both picks
    ' take the surface. Near the south edge the curves run across v and are reversed to end on
    ' that edge (domain 0..1 becomes -1..0); near the east edge they run across u and already end
    ' on it. The table's divisor is 0, so every sample parameter is 0/0 or c/0: each of the 11
    ' passes adds an iso-curve of undefined points and then its trimmed copy. The table's end is 0
    ' (CurveEnd.None), so no end is cut and the copy keeps the whole curve: 22 curves.
    <Theory>
    <InlineData("5,0.5,0", -1.0)>
    <InlineData("9.5,5,0", 0.0)>
    Public Sub BlendSurfaceToSurfaceAddsIsoCurvesEndingOnThePickedEdge(pick As String, start As Double)
        Dim s As HostSession = Setup()
        Dim id As Guid = s.Doc.Objects.AddSurface(New PlaneSurface(Plane.WorldXY, New Interval(0, 10), New Interval(0, 10)))
        Assert.Equal(Result.Success, RunBehind(s, "podoblendsurfacetosurface", id.ToString(), id.ToString(), pick))
        Assert.Equal(0, InputScript.Count)
        Assert.NotNull(s.Doc.Objects.FindId(id))
        Dim curves As List(Of Curve) = s.Doc.Objects.Select(Function(o) TryCast(o.Geometry, Curve)).Where(Function(c) c IsNot Nothing).ToList()
        Assert.Equal(22, curves.Count)
        Assert.Equal(22, curves.Where(Function(c) c.Domain.T0 = start AndAlso c.Domain.T1 = start + 1).Count())
        Assert.All(curves, Sub(c) Assert.False(c.PointAtStart.IsValid))
        Assert.False(BrariRexPlugIn.Instance.IsSuspended)
        Assert.True(PanelEnabled)
        Assert.Empty(Shown)
    End Sub

    ''' <summary>A flat scan 5 above the plane z = 2 of the picks below.</summary>
    Private Shared Function AddScan(s As HostSession) As Guid
        Dim m As New Mesh()
        m.Vertices.Add(-50, -10, 7)
        m.Vertices.Add(20, -10, 7)
        m.Vertices.Add(20, 120, 7)
        m.Vertices.Add(-50, 120, 7)
        m.Faces.AddFace(0, 1, 2, 3)
        Return s.Doc.Objects.AddMesh(m)
    End Function

    Private Shared Function Points(s As HostSession) As List(Of Point3d)
        Return s.Doc.Objects.Where(Function(o) TypeOf o.Geometry Is Rhino.Geometry.Point).Select(Function(o) DirectCast(o.Geometry, Rhino.Geometry.Point).Location).ToList()
    End Function

    ' Toe (5,105,2), E (-35,5,2), inside (5,5,2): the scan is moved so the inside point is the
    ' origin, the toe lies on +X and the scan faces +Z. The table fractions are 0/0, no length
    ' on the axis, so the measuring points are unset: the probe hits nothing, so no arch length is
    ' drawn or told, and the foot length reads 0; only E's own marker lies on E.
    <Fact>
    Public Sub AnalyzePlantarFootScanMovesTheScanOntoItsPicksAndMeasures()
        Dim s As HostSession = Setup()
        Dim scan As Guid = AddScan(s)
        Assert.Equal(Result.Success, RunBehind(s, "SolnetiaAnalyzePlantarFootScan", "", scan.ToString(), "5,105,2", "-35,5,2", "5,5,2", ""))
        Assert.Equal(0, InputScript.Count)
        Dim box As BoundingBox = s.Doc.Objects.FindId(scan).Geometry.GetBoundingBox(True)
        Assert.Equal(5.0, box.Min.Z, 6)
        Assert.Equal(5.0, box.Max.Z, 6)
        Dim pts As List(Of Point3d) = Points(s)
        Assert.Contains(pts, Function(p) p.IsValid AndAlso p.DistanceTo(New Point3d(100, 0, 0)) < 0.000001)
        Assert.Single(pts, Function(p) p.IsValid AndAlso p.DistanceTo(New Point3d(0, 40, 0)) < 0.000001)
        ' The foot axis runs from the toe to E.
        Assert.Contains(s.Doc.Objects.Select(Function(o) TryCast(o.Geometry, LineCurve)), Function(c) c IsNot Nothing AndAlso c.PointAtStart.IsValid AndAlso c.PointAtStart.DistanceTo(New Point3d(100, 0, 0)) < 0.000001 AndAlso c.PointAtEnd.DistanceTo(New Point3d(0, 40, 0)) < 0.000001)
        Assert.Equal(8, s.Doc.Objects.Count)
        Assert.Equal(New String() {"足弓指数|足长 0"}, Shown)
        Assert.False(BrariRexPlugIn.Instance.IsSuspended)
        Assert.True(PanelEnabled)
    End Sub

    ' The TE toggle swaps toe and E in the plane, so the scan ends up facing -Z with E on +X; the
    ' outside pick (20,60,2) lands at (-15,55,0) and adds the arch height line, up to the unset
    ' measuring point (0).
    <Fact>
    Public Sub AnalyzePlantarFootScanTurnedOverAndWithTheOutsidePickAddsTheArchHeight()
        Dim s As HostSession = Setup()
        Dim scan As Guid = AddScan(s)
        Assert.Equal(Result.Success, RunBehind(s, "SolnetiaAnalyzePlantarFootScan", "TE", "", scan.ToString(), "5,105,2", "-35,5,2", "5,5,2", "20,60,2"))
        Assert.Equal(-5.0, s.Doc.Objects.FindId(scan).Geometry.GetBoundingBox(True).Max.Z, 6)
        Assert.Contains(Points(s), Function(p) p.IsValid AndAlso p.DistanceTo(New Point3d(-15, 55, 0)) < 0.000001)
        Assert.Equal(10, s.Doc.Objects.Count)
        Assert.Equal(New String() {"足弓指数|足长 0", "足弓指数|内侧足弓高 0"}, Shown)
    End Sub

    <Fact>
    Public Sub AnalyzePlantarFootScanEndsWithTheCancelledScanSelection()
        Dim s As HostSession = Setup()
        AddScan(s)
        Assert.Equal(Result.Cancel, RunBehind(s, "SolnetiaAnalyzePlantarFootScan", "", "cancel", "5,105,2"))
        Assert.Equal(1, InputScript.Count)
        Assert.Equal(1, s.Doc.Objects.Count)
        Assert.Empty(Shown)
    End Sub

    <Fact>
    Public Sub CreateHeelPartsForTheAdminLoginEndsTheSuspensionAndEnablesThePanel()
        Dim s As HostSession = Setup()
        BrariRexPlugIn.Instance.LicenceType = "admin"
        Assert.Equal(Result.Success, RunBehind(s, "CreateHeelParts"))
        Assert.False(BrariRexPlugIn.Instance.IsSuspended)
        Assert.True(PanelEnabled)
        Assert.Empty(Shown)
    End Sub

    <Fact>
    Public Sub CreateHeelPartsForAnyOtherLoginSucceedsAndChangesNothing()
        Dim s As HostSession = Setup()
        BrariRexPlugIn.Instance.LicenceType = "user"
        BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing = True
        Assert.Equal(Result.Success, RunBehind(s, "CreateHeelParts"))
        Assert.True(BrariRexPlugIn.Instance.IsSuspended)
        Assert.False(PanelEnabled)
        Assert.Empty(Shown)
    End Sub

    <Fact>
    Public Sub ChangeParameterSetsTheNamedPropertyOnTheLastTheInsertAndTheBottom()
        Dim s As HostSession = Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Assert.Equal(Result.Success, RunBehind(s, "ChangeParameter", "SubDEdgeLength", "9"))
        Assert.Equal(9.0, p.LastActive.SubDEdgeLength)
        Assert.Equal(9.0, p.InsertActive.SubDEdgeLength)
        Assert.Equal(9, p.BottomActive.SubDEdgeLength)
        Assert.False(p.IsSuspended)
        Assert.True(PanelEnabled)
    End Sub

    ' The bottom's SubDEdgeLength is whole: "2.5" does not convert to it, which is passed over.
    <Fact>
    Public Sub ChangeParameterSkipsAComponentWhoseTypeRefusesTheValue()
        Dim s As HostSession = Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.BottomActive.SubDEdgeLength = 3
        Assert.Equal(Result.Success, RunBehind(s, "ChangeParameter", "SubDEdgeLength", "2.5"))
        Assert.Equal(2.5, p.LastActive.SubDEdgeLength)
        Assert.Equal(2.5, p.InsertActive.SubDEdgeLength)
        Assert.Equal(3, p.BottomActive.SubDEdgeLength)
    End Sub

    <Fact>
    Public Sub ChangeParameterReachesAPropertyOnlyTheInsertHolds()
        Dim s As HostSession = Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Assert.Null(GetType(Last).GetProperty("A1CSCenterOffset"))
        Assert.Null(GetType(Bottom).GetProperty("A1CSCenterOffset"))
        Assert.Equal(Result.Success, RunBehind(s, "ChangeParameter", "A1CSCenterOffset", "4"))
        Assert.Equal(4.0, p.InsertActive.A1CSCenterOffset)
    End Sub

    ' Terms file name and messages come from the hidden table: the terms path is the plug-in's
    ' own folder, which cannot be read as a file, so the command stops before the terms, the key
    ' prompt and the activation. It has no licence check before this: it runs from the start.
    <Fact>
    Public Sub ActivatebravoTorStopsOnTheUnreadableTermsBeforeAskingForAKey()
        Dim s As HostSession = Setup()
        Assert.Equal(Result.Failure, s.Run("ActivatebravoTor", New String() {}))
        Assert.IsType(Of UnauthorizedAccessException)(s.LastException)
        Assert.Equal("none", BrariRexPlugIn.Instance.Settings.GetString("API_Key", "none"))
        Assert.False(BrariRexPlugIn.Instance.IsLicenseValid)
    End Sub

    <Fact>
    Public Sub ExportbravoTorFillsTheMissingHoldersAndFindsThePerspectiveView()
        Dim s As HostSession = Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.ModelDimensions = Nothing
        p.ModelDimensionsCopy = Nothing
        p.ProjectDimensions = Nothing
        p.SavedViewInfo = Nothing
        p.Doc = Nothing
        p.Settings.ViewNames = New String() {"Front"}
        Try
            Assert.Equal(Result.Success, RunBehind(s, "ExportbravoTor"))
        Finally
            p.Settings.ViewNames = Nothing
        End Try
        Assert.NotNull(p.ModelDimensions)
        Assert.NotNull(p.ModelDimensionsCopy)
        Assert.NotNull(p.ProjectDimensions)
        Assert.NotNull(p.SavedViewInfo)
        Assert.Same(s.Doc, p.Doc)
        Assert.Same(s.Doc.Views.Find("Front", False), p.PerspectiveView)
        Assert.False(p.IsSuspended)
        Assert.True(PanelEnabled)
    End Sub

    <Fact>
    Public Sub ExportbravoTorKeepsLoadedHoldersAndWithoutViewNamesFindsNoPerspectiveView()
        Dim s As HostSession = Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim loaded As New ModelInfo()
        p.ModelDimensions = loaded
        p.Settings.ViewNames = Nothing
        p.PerspectiveView = s.Doc.Views.Find("Top", False)
        Assert.Equal(Result.Success, RunBehind(s, "ExportbravoTor"))
        Assert.Same(loaded, p.ModelDimensions)
        Assert.Null(p.PerspectiveView)
    End Sub

End Class
