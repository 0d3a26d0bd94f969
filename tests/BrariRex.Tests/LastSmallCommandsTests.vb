Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' The small commands that change the last, behind their licence check, run through the
' host session.
<Collection("UI")>
Public Class LastSmallCommandsTests
    Implements IDisposable

    ' The plug-in is shared by every test: what these tests change on it is put back after each.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LicenceType = Nothing
        p.ClippingPlaneEnabled = False
        p.ClippingPlaneOnEdit = False
        p.PositiveClippingPlane = False
        p.TrackBarClippingPlaneValue = 0
        p.IsSuspended = False
        p.CurrentDocumentSettings = New DocumentSettings()
    End Sub

    ' A plug-in with a new last, insert and bottom, suspended as a command finds it.
    Private Shared Function Prepared(Optional editing As Boolean = False) As BrariRexPlugIn
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = editing}
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.BottomActive = New Bottom()
        p.LicenceType = Nothing
        p.IsSuspended = True
        Return p
    End Function

    Private Shared Function Line(a As Point3d, b As Point3d) As NurbsCurve
        Return New LineCurve(a, b).ToNurbsCurve()
    End Function

    ' Each girth's target takes its source; upper and lower sit 21 and 1 of 58 steps past start.
    ' A restricted licence stops it with a message before any value changes.
    <Fact>
    Public Sub GirthCurveAveragingSpacesEachGirthAndStopsOnARestrictedLicence()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim l As Last = p.LastActive
                    l.Girth1Source = 5 : l.Girth1Start = 0 : l.Girth1End = 116
                    l.Girth6Start = 10 : l.Girth6End = 10
                    Assert.Equal(Result.Success, s.Run("GirthCurveAveraging", New String() {}))
                    Assert.Equal(5, l.Girth1Target)
                    Assert.Equal(42, l.Girth1Upper, 9)
                    Assert.Equal(2, l.Girth1Lower, 9)
                    Assert.Equal(10, l.Girth6Upper, 9)
                    Assert.Equal(10, l.Girth6Lower, 9)
                    Assert.False(p.IsSuspended)
                    Assert.False(panel.Parent.Enabled)

                    p.CurrentDocumentSettings.CurrentlyEditing = True
                    l.Girth2Source = 7
                    Dim r As Result
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("GirthCurveAveraging", New String() {}))))
                    Assert.Equal(Result.Cancel, r)
                    Assert.Equal(0, l.Girth2Target)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The medial and lateral surfacing-curve points take the typed index (rounded half to even)
    ' and amount.
    <Fact>
    Public Sub AdjustSurfacingCurveControlPointPositionWritesEachAnswerBack()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim l As Last = Prepared().LastActive
                Assert.Equal(Result.Success, s.Run("AdjustSurfacingCurveControlPointPosition", New String() {"3", "1.5", "2.5", "0.25"}))
                Assert.Equal(3, l.MedialSurfacingCurvePointIndexToMove)
                Assert.Equal(1.5, l.MedialSurfacingCurveMaxPercentOfBallGirthToMove)
                Assert.Equal(2, l.LateralSurfacingCurvePointIndexToMove)
                Assert.Equal(0.25, l.LateralSurfacingCurveMaxPercentOfBallGirthToMove)
            End Sub)
    End Sub

    ' The typed depths are kept; Rotate moves the last's solid down by the heel shift and turns it
    ' so the toe end follows the toe shift. A morph in progress refuses the command.
    <Fact>
    Public Sub AdjustLastDepthForFootbedsKeepsTheDepthsAndMovesTheSolid()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim l As Last = p.LastActive
                    l.InsertDepthAtHeel = 12 : l.InsertDepth = 10 : l.InsertDepthAtToe = 8
                    l.BLS = Brep.CreateFromBox(New BoundingBox(New Point3d(0, -20, 0), New Point3d(100, 20, 50)))
                    Assert.Equal(Result.Success, s.Run("AdjustLastDepthForFootbeds", New String() {"15", "10", "11", "40", "Rotate"}))
                    Assert.Equal(15, l.InsertDepthAtHeel)
                    Assert.Equal(10, l.InsertDepth)
                    Assert.Equal(11, l.InsertDepthAtToe)
                    Assert.Equal(40, l.MidPoint)
                    Assert.False(p.IsSuspended)
                    Dim box As BoundingBox = l.BLS.GetBoundingBox(False)
                    Assert.Equal(-3, box.Min.Z, 6)
                    Assert.Equal(47, box.Max.Z, 6)

                    p.CurrentDocumentSettings.CurrentlyEditing = True
                    Dim r As Result
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("AdjustLastDepthForFootbeds", New String() {"20"}))))
                    Assert.Equal(Result.Failure, r)
                    Assert.Equal(15, l.InsertDepthAtHeel)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Every run deletes the last plane. In the first-curve mode the plane sits at the slider's
    ' distance from the curve's high-X end, across the curve, turned by the reverse box. Skipping
    ' keeps the plane of the last run.
    <Fact>
    Public Sub DrawClippingPlanesReplacesThePlaneAcrossTheCurve()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                p.LastActive.CCL = Line(New Point3d(0, 0, 0), New Point3d(100, 0, 0))
                p.ClippingPlaneEnabled = True
                p.ClippingPlaneOnEdit = False
                p.PositiveClippingPlane = True
                p.TrackBarClippingPlaneValue = 30
                Dim old As Guid = s.Doc.Objects.AddPoint(New Point3d(1, 2, 3))
                p.CurrentDocumentSettings.ClippingPlaneID = old
                Assert.Equal(Result.Success, s.Run("DrawClippingPlanes", New String() {}))
                Assert.Null(s.Doc.Objects.Find(old))
                Dim plane As Surface = DirectCast(s.Doc.Objects.Find(p.CurrentDocumentSettings.ClippingPlaneID).Geometry, Surface)
                Assert.Equal(New Point3d(70, 0, 0), plane.PointAt(0, 0))
                Assert.Equal(Vector3d.XAxis, plane.NormalAt(0, 0))

                p.ClippingPlaneOnEdit = True
                Dim kept As Guid = p.CurrentDocumentSettings.ClippingPlaneID
                Assert.Equal(Result.Success, s.Run("DrawClippingPlanes", New String() {}))
                Assert.NotNull(s.Doc.Objects.Find(kept))
                p.ClippingPlaneOnEdit = False
            End Sub)
    End Sub

    ' ChangeBottomStyle maps the typed numbers onto the bottom: 2 stores type 18 and includes the
    ' bottom, edge 0 stores 2. A number outside 0, 1, 2 and 4 is told and ends it; the empty work
    ' mode and an edit in progress stop it before any prompt.
    <Fact>
    Public Sub ChangeBottomStyleMapsTheNumbersOntoTheBottom()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim r As Result
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("ChangeBottomStyle", New String() {"2"}))))
                    Assert.Equal(Result.Success, r)
                    Assert.Equal(1, Rhino.Input.InputScript.Count)

                    p.LicenceType = "Bottom"
                    Assert.Equal(Result.Success, s.Run("ChangeBottomStyle", New String() {"2", "0"}))
                    Assert.Equal(18, p.BottomActive.BottomTypeByNumber)
                    Assert.True(p.BottomActive.IncludeBottom)
                    Assert.Equal(2, p.BottomActive.BackEdgeShapeByNumber)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)

                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("ChangeBottomStyle", New String() {"3"}))))
                    Assert.Equal(Result.Success, r)
                    Assert.Equal(18, p.BottomActive.BottomTypeByNumber)

                    p.CurrentDocumentSettings.CurrentlyEditing = True
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("ChangeBottomStyle", New String() {"4"}))))
                    Assert.Equal(Result.Cancel, r)
                    Assert.Equal(18, p.BottomActive.BottomTypeByNumber)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Cancelling ChangeBottomStyle's style prompt cancels the command and leaves the bottom as it
    ' was; its prompt's default 2 is not applied (that would store type 18 and include the bottom).
    <Fact>
    Public Sub ChangeBottomStyleCancelledLeavesTheBottom()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                p.LicenceType = "Bottom"
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Assert.Equal(Result.Cancel, s.Run("ChangeBottomStyle", New String() {}))
                    Assert.Equal(0, p.BottomActive.BottomTypeByNumber)
                    Assert.False(p.BottomActive.IncludeBottom)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The toe style is kept as typed after rounding (17.5 is 18); a style not in the list is told
    ' and leaves the last as it was.
    <Fact>
    Public Sub ChangeToeStyleKeepsAListedStyle()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                p.LicenceType = "Last"
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("ChangeToeStyle", New String() {"17.5"}))
                    Assert.Equal(18, p.LastActive.ToeStyleNumber)
                    Dim r As Result
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("ChangeToeStyle", New String() {"3"}))))
                    Assert.Equal(Result.Success, r)
                    Assert.Equal(18, p.LastActive.ToeStyleNumber)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The two insert options and the last's trim by the insert take the answers; another work
    ' mode is told and asks nothing.
    <Fact>
    Public Sub ChangeInsertStyleWritesTheThreeOptions()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("ChangeInsertStyle", New String() {"yes", "no", "yes"}))
                    Assert.True(p.InsertActive.IncludeInsert)
                    Assert.False(p.InsertActive.ArchHeightAsRatioOfArchLength)
                    Assert.True(p.LastActive.TrimLastByInsertSurface)

                    p.LicenceType = "Bottom"
                    Dim r As Result
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("ChangeInsertStyle", New String() {"no"}))))
                    Assert.Equal(Result.Success, r)
                    Assert.True(p.InsertActive.IncludeInsert)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The slot takes its radius and offsets from the prompts; cutting it from the solid is
    ' modelling only the CAD system does (the stand-in gives no result), so the command fails there,
    ' with no exception.
    ' A locked document is told and refused.
    <Fact>
    Public Sub AddThongSlotAsksItsSizesThenCutsTheSolid()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.LastActive.BLS = Brep.CreateFromBox(New BoundingBox(New Point3d(0, -20, 0), New Point3d(100, 20, 50)))
                    Assert.Equal(Result.Failure, s.Run("AddThongSlot", New String() {"4", "2", "30"}))
                    Assert.Null(s.LastException)
                    Assert.Equal(0, Rhino.Input.InputScript.Count)
                    Assert.False(p.IsSuspended)

                    p.CurrentDocumentSettings.CurrentlyEditing = True
                    Dim r As Result
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("AddThongSlot", New String() {"4"}))))
                    Assert.Equal(Result.Failure, r)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' In the last's tool, the last is established again: a picked support becomes its body (the
    ' untrimmed, not ankle, slot) and its six curves are read back from their ids; the profile's pull
    ' onto the ground is modelling only the CAD system does, so the command ends there. In another
    ' tool it does nothing.
    <Fact>
    Public Sub ReestablishTakesThePickedBodyAndTheStoredCurves()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim l As Last = p.LastActive
                    l.TrimLastByInsertSurface = False
                    Assert.Equal(Result.Success, s.Run("Reestablish", New String() {"Yes"}))
                    Assert.False(l.Established)

                    p.LicenceType = "Last"
                    Dim body As Guid = s.Doc.Objects.AddBrep(Brep.CreateFromBox(New BoundingBox(New Point3d(0, -20, 0), New Point3d(100, 20, 50))), New ObjectAttributes With {.Name = "support"})
                    Dim ids As New List(Of Guid)
                    For i As Integer = 0 To 5
                        ids.Add(s.Doc.Objects.AddCurve(Line(New Point3d(0, i, 0), New Point3d(100, i, 0))))
                    Next
                    l.CLbID = ids(0) : l.CLbmID = ids(1) : l.CLblID = ids(2) : l.CLbfID = ids(3) : l.CLtID = ids(4) : l.CDpID = ids(5)
                    l.CCL = Line(New Point3d(0, 0, 0), New Point3d(100, 0, 0))
                    s.Run("Reestablish", New String() {"Yes", "support"})
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.True(l.Established)
                    Assert.False(p.IsSuspended)
                    Assert.IsType(Of Brep)(l.BLSubDBrep)
                    Assert.Null(l.BLTrimmedByOrthoticSubDBrep)
                    Assert.Equal(New Point3d(0, 3, 0), l.CLbf.PointAtStart)
                    Assert.Equal(New Point3d(0, 5, 0), l.CDp.PointAtStart)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A mesh is no support: its pick is refused, so the last keeps its body.
    <Fact>
    Public Sub ReestablishRefusesAMeshAsTheSupport()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim body As Brep = Brep.CreateFromBox(New BoundingBox(New Point3d(0, -20, 0), New Point3d(100, 20, 50)))
                    p.LastActive.BLSubDBrep = body
                    p.LicenceType = "Last"
                    s.Doc.Objects.AddMesh(New Mesh(), New ObjectAttributes With {.Name = "support"})
                    Assert.Equal(Result.Cancel, s.Run("Reestablish", New String() {"Yes", "support"}))
                    Assert.Same(body, p.LastActive.BLSubDBrep)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
End Class
