Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' Joints, pins and the parts of a shoe: the work each command does behind its licence check, run
' through the host session, and the rules those commands hold.
<Collection("UI")>
Public Class JointsAndShoePartsTests

    Private Shared Function Box(x0 As Double, y0 As Double, z0 As Double, x1 As Double, y1 As Double, z1 As Double) As Brep
        Return Brep.CreateFromBox(New BoundingBox(New Point3d(x0, y0, z0), New Point3d(x1, y1, z1)))
    End Function

    ' The last is trimmed at the toe, the front part is stored, run through the scripts and
    ' taken back; with the hidden tables at zero the toe lies at no number (0 / 0), so no edge
    ' of the part lies before it and the chamfer finds no pair of edges.
    <Fact>
    Public Sub CreateShoeTreeStoresTheTrimmedToeAndLooksForItsFrontEdges()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings.CurrentlyEditing = False
                Dim l As New Last()
                l.BL = Box(-10, -40, 0, 250, 40, 80)
                l.CBL = New LineCurve(New Point3d(0, 0, 0), New Point3d(250, 0, 0)).ToNurbsCurve()
                l.CCL = New LineCurve(New Point3d(100, -10, 0), New Point3d(100, 10, 0)).ToNurbsCurve()
                l.Length = 250
                p.LastActive = l
                OpenedPanel()
                Try
                    Assert.Equal(Result.Failure, s.Run("CreateShoeTree", New String() {"12", "3"}))
                    Assert.IsType(Of ArgumentOutOfRangeException)(s.LastException)
                    Assert.Equal(0, s.Doc.Objects.Count)
                    Assert.NotNull(l.BL)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A locked document stops the command before it reads the last.
    <Fact>
    Public Sub CreateShoeTreeStopsOnALockedDocument()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings() With {.CurrentlyEditing = True}
                p.LastActive = Nothing
                OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("CreateShoeTree", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Null(s.LastException)
                    Assert.Single(MessageBoxes(shown))
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    ' A bottom with no top-piece thickness (the hidden table's zero) shows its message and ends
    ' as a success before any cut.
    <Fact>
    Public Sub CreateTopPieceWithoutAThicknessOnlySaysSo()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                p.BottomActive = New Bottom()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("CreateTopPiece", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' With a thickness the sole is cut by a box swept along X. The stand-in runs no boolean script,
    ' so the cut gives no piece with bottom edges (an edge counts only below the piece's lowest Z
    ' plus the table's tolerance, zero here), and the command ends with the table's result (zero:
    ' Success) before the outline; the cut's helper objects are gone from the document.
    <Fact>
    Public Sub CreateTopPieceCutsTheSoleAndLooksForItsBottomEdges()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                p.BottomActive = New Bottom() With {.TopPieceThickness = 6, .SoleBottom = Box(0, -30, -10, 80, 30, 0)}
                OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("CreateTopPiece", New String() {}))
                    Assert.Null(s.LastException)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    ' The met pad is placed in the plug-in's view, named for the command and turned to a parallel
    ' top plan; the picked point is then projected onto the insert's top, which the stand-in does
    ' not do, so the pad's prompts are never reached and nothing is added.
    <Fact>
    Public Sub CreateMetPadPlacesItsViewThenProjectsThePickedPoint()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings.CurrentlyEditing = False
                p.InsertActive = New Insert() With {.InsertTop = Box(0, -40, -5, 250, 40, 0)}
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.Settings.ViewNames = New String() {"Top"}
                    p.IsSuspended = True
                    Assert.Equal(Result.Failure, s.Run("CreateMetPad", New String() {"100,0,0"}))
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.Same(s.Doc.Views.Find("Top", False), s.Doc.Views.ActiveView)
                    Assert.True(s.Doc.Views.ActiveView.ActiveViewport.IsParallelProjection)
                    Assert.True(s.Doc.NamedViews.FindByName("CreateMetPadView") >= 0)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    p.Settings.ViewNames = Nothing
                    s.Doc.Views.Find("Top", False).Maximized = False
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' An unfinished edit of the document stops the pad before any view changes.
    <Fact>
    Public Sub CreateMetPadWaitsForThePreviousOperation()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings() With {.CurrentlyEditing = True}
                OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("CreateMetPad", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Equal(0, s.Doc.NamedViews.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    ' The heel's plane is set from the last's centreline and length, and its section is taken
    ' where the heel path meets the last's heel; the stand-in finds no such point, so the heel
    ' is never built and the document stays empty. The suspension and the panel are freed first.
    <Fact>
    Public Sub CreateHeelLooksForTheHeelSectionOnTheLastsHeel()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                Dim l As New Last() With {.Length = 250, .BallWidth = 90, .BLH = Box(0, -40, 0, 60, 40, 40)}
                l.CCL = New LineCurve(New Point3d(0, 0, 0), New Point3d(250, 0, 0)).ToNurbsCurve()
                p.LastActive = l
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    Assert.Equal(Result.Failure, s.Run("CreateHeel", New String() {}))
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A document being edited stops the heel after the panel is freed, with a message.
    <Fact>
    Public Sub CreateHeelStopsWhileTheDocumentIsEdited()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings() With {.CurrentlyEditing = True}
                p.LastActive = Nothing
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    panel.Parent.Enabled = False
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("CreateHeel", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Null(s.LastException)
                    Assert.Single(MessageBoxes(shown))
                    Assert.True(panel.Parent.Enabled)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    ' The sole's base surface comes from the flat-sole meshes (a support plate thickness), else
    ' from the wedge (a front-edge thickness). Redraw is off while it is built. The stand-in
    ' meshes no Brep, so a wedge bottom stops at its mesh; a bottom with neither leaves no base
    ' surface and ends before its normal with the table's result (zero: Success).
    <Fact>
    Public Sub CreateSoleBuildsItsBaseFromTheWedgeOrFromNothing()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                p.LastActive = New Last() With {.BLBPatched = Box(0, -40, 0, 250, 40, 5)}
                OpenedPanel()
                Try
                    p.IsSuspended = True
                    p.BottomActive = New Bottom() With {.WedgeFrontEdgeThickness = 3}
                    Assert.Equal(Result.Failure, s.Run("CreateSole", New String() {}))
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.False(s.Doc.Views.RedrawEnabled)
                    Assert.False(p.IsSuspended)
                    s.Doc.Views.RedrawEnabled = True
                    p.BottomActive = New Bottom()
                    Assert.Equal(Result.Success, s.Run("CreateSole", New String() {}))
                    Assert.Null(s.LastException)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    s.Doc.Views.RedrawEnabled = True
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    ' The shank board starts from a patch through the mesh of the last's patched bottom; the
    ' stand-in meshes no Brep, so the board stops there with nothing added.
    <Fact>
    Public Sub CreateShankBoardStartsFromTheMeshOfTheLastsBottom()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                p.LastActive = New Last() With {.BLBPatched = Box(0, -40, 0, 250, 40, 5)}
                p.BottomActive = New Bottom()
                OpenedPanel()
                Try
                    p.IsSuspended = True
                    Assert.Equal(Result.Failure, s.Run("CreateShankBoard", New String() {}))
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.False(p.IsSuspended)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A document being edited stops the board with a message before the last is read.
    <Fact>
    Public Sub CreateShankBoardStopsWhileTheDocumentIsEdited()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings() With {.CurrentlyEditing = True}
                p.LastActive = Nothing
                OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("CreateShankBoard", New String() {}))
                    ' The stop returns the table's result (zero: Success).
                    Assert.Equal(Result.Success, r)
                    Assert.Null(s.LastException)
                    Assert.Single(MessageBoxes(shown))
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    Private Shared Function MockupLast(withPin As Boolean) As Last
        Dim l As New Last() With {.MakeSubD = True, .IncludeHangerPullHole = withPin, .HeelHeight = 30, .BLSubD = New SubD()}
        l.CCL = New LineCurve(New Point3d(0, 0, 0), New Point3d(100, 0, 0)).ToNurbsCurve()
        l.CHp = New LineCurve(New Point3d(0, 0, 0), New Point3d(0, 0, 60)).ToNurbsCurve()
        Return l
    End Function

    ' A SubD last with a hanger hole gets a cylinder under its centreline, merged with the bottom
    ' and with the last's part for its side and flag (here the first: no ankle, not trimmed); the
    ' one result is added with the support's attributes.
    <Fact>
    Public Sub CreateMockupMergesACylinderWithTheBottomAndTheLastsPart()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings.CurrentlyEditing = False
                p.LastActive = MockupLast(True)
                p.BottomActive = New Bottom() With {.IncludeBottom = True, .BodyMain = Box(0, -40, -20, 250, 40, 0)}
                p.LicenceType = "Pro"
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    Assert.Equal(Result.Success, s.Run("CreateMockup", New String() {}))
                    Assert.Null(s.LastException)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    ' The support's attributes are the bottom layer's, made with the document's layers.
                    Assert.Equal(p.CurrentDocumentSettings.LayerBottom.Index, s.Doc.Objects.Single().Attributes.LayerIndex)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Without the hanger hole a block is extruded from a plane under the heel profile's end; the
    ' stand-in extrudes no face, so the block cannot be turned.
    <Fact>
    Public Sub CreateMockupExtrudesABlockWithoutAHangerHole()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings.CurrentlyEditing = False
                p.LastActive = MockupLast(False)
                p.BottomActive = New Bottom() With {.IncludeBottom = True, .BodyMain = Box(0, -40, -20, 250, 40, 0)}
                p.LicenceType = "Pro"
                OpenedPanel()
                Try
                    Assert.Equal(Result.Failure, s.Run("CreateMockup", New String() {}))
                    Assert.IsType(Of NullReferenceException)(s.LastException)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The mock-up stops quietly for a licence of the table's type whose last has used no credit
    ' (before the plug-in is resumed), ending as a success, and with a message and Failure when
    ' the last is no SubD or the bottom is not included; neither stop adds anything.
    <Fact>
    Public Sub CreateMockupStopsForTheLicenceTypeAndForAnUnreadyLast()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                p.LastActive = MockupLast(True)
                p.BottomActive = New Bottom()
                OpenedPanel()
                Try
                    p.IsSuspended = True
                    p.LicenceType = Nothing
                    Assert.Equal(Result.Success, s.Run("CreateMockup", New String() {}))
                    Assert.True(p.IsSuspended)
                    p.LicenceType = "Pro"
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("CreateMockup", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.False(p.IsSuspended)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    Private Shared Function PinLast(s As HostSession) As Last
        Dim l As New Last() With {.BL = Box(-10, -40, 0, 250, 40, 80)}
        l.BLSID = s.Doc.Objects.AddBrep(Box(-10, -40, 0, 250, 40, 80))
        l.CHp = New LineCurve(New Point3d(0, 0, -10), New Point3d(0, 0, 60)).ToNurbsCurve()
        l.CBL = New LineCurve(New Point3d(-10, 0, 0), New Point3d(250, 0, 0)).ToNurbsCurve()
        l.CDp = New LineCurve(New Point3d(0, 0, 80), New Point3d(100, 0, 80)).ToNurbsCurve()
        Return l
    End Function

    ' From the frame, the pin's line runs from the outer curve's point beside the top curve's
    ' end to where the bottom centre curve crosses the outer curve, and is pulled onto the frame's
    ' first face; the stand-in pulls no curve, so the pin point is never set.
    <Fact>
    Public Sub CreatePinHolePullsThePinsLineOntoTheFrame()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings.CurrentlyEditing = False
                Dim l As Last = PinLast(s)
                p.LastActive = l
                p.LicenceType = "Pro"
                OpenedPanel()
                Try
                    p.IsSuspended = True
                    Assert.Equal(Result.Failure, s.Run("CreatePinHole", New String() {}))
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.False(p.IsSuspended)
                    Assert.Equal(Point3d.Origin, l.ThymbolHoleCenter)
                    Assert.Equal(1, s.Doc.Objects.Count)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Placed by hand, the pin is picked on a mesh of the model and each pick is marked until it is
    ' accepted; a refused pick's marker goes, the accepted point is the pin point, and the mesh and
    ' the last marker are removed. The nearest face is then sought below the table's starting
    ' distance (zero), so none is found.
    <Fact>
    Public Sub CreatePinHoleByHandKeepsTheAcceptedPick()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings.CurrentlyEditing = False
                Dim l As Last = PinLast(s)
                l.ManualEstablishSelection = True
                p.LastActive = l
                p.LicenceType = "Pro"
                OpenedPanel()
                Try
                    Assert.Equal(Result.Failure, s.Run("CreatePinHole", New String() {"10,0,80", "no", "12,0,80", "yes"}))
                    Assert.IsType(Of NullReferenceException)(s.LastException)
                    Assert.Equal(New Point3d(12, 0, 80), l.ThymbolHoleCenter)
                    Assert.Equal(1, s.Doc.Objects.Count)
                    Assert.False(s.Doc.Objects.Any(Function(o) TypeOf o.Geometry Is Rhino.Geometry.Point OrElse TypeOf o.Geometry Is Mesh))
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    ' A cancelled pick ends the command: the temporary mesh goes, the pin point and the model stay.
    <Fact>
    Public Sub CreatePinHoleByHandStopsOnACancelledPick()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings.CurrentlyEditing = False
                Dim l As Last = PinLast(s)
                l.ManualEstablishSelection = True
                p.LastActive = l
                p.LicenceType = "Pro"
                OpenedPanel()
                Try
                    Assert.Equal(Result.Cancel, s.Run("CreatePinHole", New String() {"cancel", "yes"}))
                    Assert.Null(s.LastException)
                    Assert.Equal(Point3d.Origin, l.ThymbolHoleCenter)
                    Assert.Equal(1, s.Doc.Objects.Count)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    Private Shared Function AlphaLast(s As HostSession) As Last
        Dim l As New Last() With {.BL = Box(-10, -40, 0, 250, 40, 80), .BLBPatched = Box(-10, -40, 0, 250, 40, 5)}
        l.CLb = New LineCurve(New Point3d(0, 0, 0), New Point3d(250, 0, 0)).ToNurbsCurve()
        l.CLt = New LineCurve(New Point3d(0, 0, 80), New Point3d(100, 0, 80)).ToNurbsCurve()
        l.BLID = s.Doc.Objects.AddBrep(l.BL)
        Return l
    End Function

    ' The joint's first point lies along the bottom ring; the last's object for its side and flag
    ' is deleted before the halves are cut, and the cutting plane's normal is then sent to the
    ' last's patched bottom, which the stand-in does not meet.
    <Fact>
    Public Sub CreateAlphaJointDeletesTheLastsObjectThenSeeksTheBottomUnderTheCut()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings.CurrentlyEditing = False
                p.LastActive = AlphaLast(s)
                p.IsInitialized = True
                p.LicenceType = "Pro"
                OpenedPanel()
                Try
                    p.IsSuspended = True
                    Assert.Equal(Result.Failure, s.Run("CreateAlphaJoint", New String() {}))
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.False(p.IsSuspended)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Placed by hand, a cancelled pick of the first point ends the command: the preview mesh goes
    ' and the last's object stays.
    <Fact>
    Public Sub CreateAlphaJointByHandStopsOnACancelledPick()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings.CurrentlyEditing = False
                Dim l As Last = AlphaLast(s)
                l.ManualEstablishSelection = True
                p.LastActive = l
                p.IsInitialized = True
                p.LicenceType = "Pro"
                OpenedPanel()
                Try
                    Assert.Equal(Result.Cancel, s.Run("CreateAlphaJoint", New String() {"cancel", "yes", "cancel", "yes"}))
                    Assert.Null(s.LastException)
                    Assert.Equal(1, s.Doc.Objects.Count)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A licence of the table's type whose last has used no credit skips all the work: success,
    ' the last's object kept, the plug-in left as it was.
    <Fact>
    Public Sub CreateAlphaJointSkipsEverythingForTheLicenceType()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                p.LastActive = AlphaLast(s)
                p.IsInitialized = True
                p.LicenceType = Nothing
                OpenedPanel()
                Try
                    p.IsSuspended = True
                    Assert.Equal(Result.Success, s.Run("CreateAlphaJoint", New String() {}))
                    Assert.True(p.IsSuspended)
                    Assert.Equal(1, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    ' The insert's forefoot and heel CS offsets, read from its named parameters, become the
    ' defaults of its variant slot (the slot's sign dropped); an insert with no body is left alone.
    <Fact>
    Public Sub AdjustCSPlanePositionsStoresTheOffsetsAsTheSlotsDefaults()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                Dim ins As New Insert() With {.SlotID = -3}
                ins.Info("CSOffset Forefoot") = "4"
                ins.Info("CSOffset Heel") = "2.5"
                p.InsertActive = ins
                Assert.Equal(Result.Success, s.Run("AdjustCSPlanePositions", New String() {}))
                Assert.Equal(0.0, p.Settings.GetDouble("CSOffset Forefoot.3", 0))
                ins.InsertBody = Box(0, -40, 0, 250, 40, 10)
                Assert.Equal(Result.Success, s.Run("AdjustCSPlanePositions", New String() {}))
                Assert.Equal(4.0, p.Settings.GetDouble("CSOffset Forefoot.3", 0))
                Assert.Equal(2.5, p.Settings.GetDouble("CSOffset Heel.3", 0))
            End Sub)
    End Sub

    ' The fit takes its slider step from the settings. Its option loop asks the prompt's result
    ' before any answer, which the host gives as success, so it goes on: without an answer (a
    ' cancel, its first choice) it applies the correction for the blank's length, 44 for 250.
    <Fact>
    Public Sub AdjustFitCustomizationSetsUpItsSlidersFromTheBlank()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                Dim l As New Last() With {.Length = 250, .IpsLast = 100, .BL = Box(0, -40, 0, 250, 40, 80)}
                p.LastActive = l
                p.InsertActive = New Insert() With {.InsertBody = Box(0, -40, 0, 250, 40, 10)}
                p.Settings.SetDouble("Slider.mmPerTick", 2)
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    panel.Parent.Enabled = True
                    FitCommands.gblnLimitFitRateChange = True
                    Assert.Equal(Result.Success, s.Run("AdjustFitCustomization", New String() {}))
                    Assert.False(panel.Parent.Enabled)
                    Assert.Equal(2.0, FitCommands.mmPerTick)
                    Assert.True(FitCommands.gblnLimitFitRateChange)
                    Assert.Equal(250.0 * (1 + 0.44 * 0.02), l.BL.GetBoundingBox(True).Max.X, 9)
                Finally
                    p.Settings.SetDouble("Slider.mmPerTick", 0)
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Without fit data (no insert) the fit says so and cancels.
    <Fact>
    Public Sub AdjustFitCustomizationNeedsFitData()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.LastActive = New Last()
                p.InsertActive = Nothing
                OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("AdjustFitCustomization", New String() {}))
                    Assert.Equal(Result.Cancel, r)
                    Assert.Single(MessageBoxes(shown))
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The orthotic fit disables the panel's fit button and takes its slider step from the settings;
    ' without the 3D mouse it first offers a rescan, and declined, the width percentages are read
    ' and the command succeeds. With the 3D mouse no rescan is offered.
    <Fact>
    Public Sub AdjustOrthoticToBlankOffersARescanWithoutThe3DMouse()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                p.LastActive = New Last() With {.Length = 250}
                p.InsertActive = New Insert()
                p.BottomActive = New Bottom()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.Settings.SetDouble("Slider.mmPerTick", 3)
                    FitCommands.mmPerTick = 0
                    panel.CheckableButton3.Enabled = True
                    p.blnNavLibSuccessfullyInitialized = False
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("AdjustOrthoticToBlank", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Equal(3.0, FitCommands.mmPerTick)
                    Assert.False(panel.CheckableButton3.Enabled)
                    p.blnNavLibSuccessfullyInitialized = True
                    shown = Closing(Sub() r = s.Run("AdjustOrthoticToBlank", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Empty(shown)
                Finally
                    p.Settings.SetDouble("Slider.mmPerTick", 0)
                    p.blnNavLibSuccessfullyInitialized = False
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
End Class
