Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' FlattenLast: the command's checks before it flattens, and the rules of its layout helpers (the
' layout layer, the arc-length lookup, the sharp corners and the registration of two outlines).
<Collection("UI")>
Public Class FlattenLastTests

    Private Shared Function Command(s As HostSession) As FlattenLast
        Return DirectCast(s.FindCommand("FlattenLast"), FlattenLast)
    End Function

    ' A changed rear cut stops the command with its message; otherwise the document test finds no
    ' last selected (it reads its found flag from the hidden tables, so it never does here) and the
    ' command stops with that message. Both fail before any geometry is made.
    <Fact>
    Public Sub FlattenLastStopsAtTheRearCutAndAtTheSelection()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings() With {.CurrentlyEditing = True}
                p.LastActive = New Last()
                p.InsertActive = New Insert()
                p.IsInitialized = True
                Dim panel As BrariRexPanel = ShownWindows.OpenedPanel()
                Try
                    p.IsSuspended = True
                    Dim r As Result
                    Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() r = s.Run("FlattenLast", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    p.CurrentDocumentSettings.CurrentlyEditing = False
                    shown = ShownWindows.Closing(Sub() r = s.Run("FlattenLast", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The layout layer is found by its full path: without it the check tells so (on the command
    ' line) and fails; a curve on it, even hidden, passes; with none the last is marked as not
    ' trimmed by the insert surface (the layout flag) after a message.
    <Fact>
    Public Sub TheLayoutLayerMustHoldACurve()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last() With {.TrimLastByInsertSurface = True}
        Dim flatten As FlattenLast = Command(s)
        Assert.False(flatten.CheckCurvesOnLayoutLayer(s.Doc))
        Dim layer As Integer = s.Doc.Layers.Add("layoutlayer", System.Drawing.Color.Black)
        Dim shown As List(Of ShownWindows.Shown) = Nothing
        Dim found As Boolean = True
        shown = ShownWindows.Closing(Sub() found = flatten.CheckCurvesOnLayoutLayer(s.Doc))
        Assert.False(found)
        Assert.Single(ShownWindows.MessageBoxes(shown))
        Assert.False(p.LastActive.TrimLastByInsertSurface)
        Dim id As Guid = s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0)), New ObjectAttributes() With {.LayerIndex = layer})
        s.Doc.Objects.Hide(id, True)
        Assert.True(flatten.CheckCurvesOnLayoutLayer(s.Doc))
        Assert.False(flatten.CheckCurvesOnLayoutLayer(Nothing))
    End Sub

    ' The layout linetype (a hidden-table name, so none here) must be in the document; without it,
    ' or without a curve, nothing is added and the id is empty.
    <Fact>
    Public Sub ACurveGoesOnTheLayoutOnlyWithItsLinetype()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim flatten As FlattenLast = Command(s)
        Dim line As New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0))
        Assert.Equal(Guid.Empty, flatten.AddCurveToLayout(s.Doc, line))
        Assert.Equal(Guid.Empty, flatten.AddCurveToLayout(s.Doc, Nothing))
        Assert.Equal(0, s.Doc.Objects.Count)
    End Sub

    ' Arc-length lookup: (0,0), (10,0), (10,10) is 20 long, so t = 0.75 lies halfway up the second
    ' segment; past the end gives the last vertex, an empty polyline the unset point.
    <Fact>
    Public Sub PointAtWalksThePolylineByLength()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim flatten As FlattenLast = Command(s)
        Dim pl As New Polyline(New Point3d() {New Point3d(0, 0, 0), New Point3d(10, 0, 0), New Point3d(10, 10, 0)})
        Assert.Equal(New Point3d(10, 5, 0), flatten.PointAt(pl, 0.75))
        Assert.Equal(New Point3d(5, 0, 0), flatten.PointAt(pl, 0.25))
        Assert.Equal(New Point3d(10, 10, 0), flatten.PointAt(pl, 2))
        Assert.False(flatten.PointAt(New Polyline(), 0.5).IsValid)
    End Sub

    ' The turn at each interior vertex is scaled by a hidden-table factor (zero here) before the
    ' comparison, so under a negative threshold every vertex that turns counts; a repeated point
    ' has no direction and is skipped, and the ends of an open polyline are never tested.
    <Fact>
    Public Sub SharpCornersSkipRepeatedPointsAndOpenEnds()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim flatten As FlattenLast = Command(s)
        Dim pl As New Polyline(New Point3d() {New Point3d(0, 0, 0), New Point3d(10, 0, 0), New Point3d(10, 0, 0), New Point3d(10, 10, 0), New Point3d(0, 10, 0)})
        Dim corners As List(Of Point3d) = flatten.GetSharpCorners(pl, -1)
        Assert.Equal({New Point3d(10, 10, 0)}, corners.ToArray())
        Assert.Empty(flatten.GetSharpCorners(pl, 0))
    End Sub

    ' The lateral outline is moved so its corner centroid lies on the medial one; with corner
    ' counts that differ it comes back as it was.
    <Fact>
    Public Sub RegisteringMovesTheLateralOutlineOntoTheMedialCorners()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim flatten As FlattenLast = Command(s)
        Dim medial As New List(Of Point3d) From {New Point3d(0, 0, 0), New Point3d(10, 0, 0)}
        Dim lateral As New List(Of Point3d) From {New Point3d(2, 3, 0), New Point3d(12, 3, 0)}
        Dim outline As New Polyline(New Point3d() {New Point3d(2, 3, 0), New Point3d(12, 3, 0), New Point3d(12, 13, 0)})
        Dim registered As Polyline = flatten.RegisterPolylines(medial, lateral, outline)
        Assert.Equal({New Point3d(0, 0, 0), New Point3d(10, 0, 0), New Point3d(10, 10, 0)}, registered.ToArray())
        Assert.Same(outline, flatten.RegisterPolylines(medial, New List(Of Point3d) From {New Point3d(1, 1, 0)}, outline))
    End Sub

    ' Two outlines without sharp corners have no corner centroid to match: the lateral outline
    ' comes back as it was.
    <Fact>
    Public Sub RegisteringWithoutCornersKeepsTheLateralOutline()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim flatten As FlattenLast = Command(s)
        Dim outline As New Polyline(New Point3d() {New Point3d(2, 3, 0), New Point3d(12, 3, 0)})
        Assert.Same(outline, flatten.RegisterPolylines(New List(Of Point3d), New List(Of Point3d), outline))
    End Sub
End Class
