Imports System.IO
Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Display
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' The plug-in's core: its document handlers, the store/restore of a design as text, the panel and
' the preview conduit's bounds.
<Collection("UI")>
Public Class CoreTests

    Private Shared ReadOnly TheBox As New BoundingBox(New Point3d(0, 0, 10), New Point3d(100, 40, 60))

    Private Shared Function Setup() As BrariRexPlugIn
        HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last With {.BLS = Brep.CreateFromBox(TheBox)}
        Return p
    End Function

    ' The preview holds the object and shows it; the ground plane is hidden.
    Private Shared Sub Preview()
        Dim b As Brep = Brep.CreateFromBox(TheBox)
        RhinoDoc.ActiveDoc.RenderSettings.GroundPlane.Enabled = True
        PreviewConduit.AddPreviewObject(b, "LAST")
        Assert.True(PreviewConduit.Enabled)
        Assert.Contains(PreviewConduit.PreviewObjects, Function(o) o.Geometry Is b AndAlso o.LayerType = "LAST")
        Assert.False(RhinoDoc.ActiveDoc.RenderSettings.GroundPlane.Enabled)
    End Sub

    <Fact>
    Public Sub NewDocumentRemovesThePreview()
        Setup()
        Preview()
        RhinoDoc.Create("")
        Assert.False(PreviewConduit.Enabled)
        Assert.Empty(PreviewConduit.PreviewObjects)
    End Sub

    ' The panel is switched off with the plug-in.
    <Fact>
    Public Sub ClosedDocumentSuspendsThePlugInAndRemovesThePreview()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.IsInitialized = True
            p.CurrentDocumentSettings.CurrentlyEditing = True
            p.CurrentDocumentSettings.UsingConduits = True
            Preview()
            RhinoDoc.ActiveDoc.Close()
            Assert.False(p.IsInitialized)
            Assert.True(p.IsSuspended)
            Assert.False(panel.Parent.Enabled)
            Assert.False(p.CurrentDocumentSettings.CurrentlyEditing)
            Assert.False(p.CurrentDocumentSettings.UsingConduits)
            Assert.False(PreviewConduit.Enabled)
            Assert.Empty(PreviewConduit.PreviewObjects)
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    <Fact>
    Public Sub DesignStoredAsTextIsRestored()
        Dim p As BrariRexPlugIn = Setup()
        Dim plane As New Plane(New Point3d(1, 2, 3), New Vector3d(0, 1, 0))
        p.LastActive.BLV = Brep.CreateFromBox(TheBox)
        ' Each stored plane (XPlane beside its XString) comes back too.
        Dim planes = GetType(Last).GetProperties().Where(Function(q) q.PropertyType Is GetType(Plane) AndAlso GetType(Last).GetProperty(q.Name.Substring(0, q.Name.Length - 5) & "String") IsNot Nothing).ToList()
        planes.ForEach(Sub(q) q.SetValue(p.LastActive, plane))
        ' Each stored curve comes back under its own name: curve i is i long (the ankle section's
        ' curves are stored only with the ankle section).
        p.LastActive.IncludeAnkleSection = True
        Dim curves = GetType(Last).GetProperties().Where(Function(q) (q.PropertyType Is GetType(Curve) OrElse q.PropertyType Is GetType(NurbsCurve)) AndAlso GetType(Last).GetProperty(q.Name & "String") IsNot Nothing).ToList()
        For i = 0 To curves.Count - 1
            Dim c As Curve = New LineCurve(Point3d.Origin, New Point3d(i + 1, 0, 0))
            curves(i).SetValue(p.LastActive, If(curves(i).PropertyType Is GetType(NurbsCurve), c.ToNurbsCurve(), c))
        Next
        p.StoreGeometriesAsJsonStrings()
        p.LastActive.BLV = Nothing
        planes.ForEach(Sub(q) q.SetValue(p.LastActive, Plane.WorldXY))
        curves.ForEach(Sub(q) q.SetValue(p.LastActive, Nothing))
        p.GetGeometryFromStoredString()
        Assert.Equal(TheBox.Max, p.LastActive.BLV.GetBoundingBox(True).Max)
        Assert.All(planes, Sub(q) Assert.True(plane = CType(q.GetValue(p.LastActive), Plane), q.Name))
        Assert.Equal(Enumerable.Range(1, curves.Count).Select(Function(i) i.ToString() & " " & curves(i - 1).Name),
                     curves.Select(Function(q) If(q.GetValue(p.LastActive) Is Nothing, "-", CType(q.GetValue(p.LastActive), Curve).GetLength().ToString()) & " " & q.Name))
    End Sub

    ' Raises a control's event as the user's action does: a click, a slider's scroll.
    Private Shared Sub Raise(c As System.Windows.Forms.Control, method As String)
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' The button the panel gives each remaining click handler, labelled with the handler's name.
    Private Shared Function HandlerButton(panel As BrariRexPanel, name As String) As System.Windows.Forms.Button
        Return panel.Controls(0).Controls.OfType(Of System.Windows.Forms.Button)().Single(Function(b) b.Text = name)
    End Function

    Private Shared Function OpenedPanel() As BrariRexPanel
        Dim p As BrariRexPlugIn = Setup()
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Panels.OpenPanel(BrariRexPanel.PanelId)
        Assert.NotNull(p.m_UserControl)
        Return p.m_UserControl
    End Function

    <Fact>
    Public Sub ClippingControlsSetTheStateAndTheSliderRangeFromTheLast()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.ClippingPlaneEnabled = True
            p.CurrentDocumentSettings.ClippingPlaneName = StringTable.GetString(88806)
            panel.ClippingTrackBar.Value = 7
            panel.ReverseOnCheckBox.Checked = True
            panel.updimb.Checked = True
            Assert.False(p.ClippingPlaneEnabled)
            Assert.True(p.PositiveClippingPlane)
            ' A plane across Z: the slider spans the last's height.
            Assert.Equal(10, panel.ClippingTrackBar.Minimum)
            Assert.Equal(60, panel.ClippingTrackBar.Maximum)
            Assert.Equal(CDbl(panel.ClippingTrackBar.Value), p.TrackBarClippingPlaneValue)
            ' Both reverse boxes ticked: the later one wins. The clipping box cleared turns it on.
            panel.ReverseOffCheckBox.Checked = True
            panel.updimb.Checked = False
            Assert.False(p.PositiveClippingPlane)
            Assert.True(p.ClippingPlaneEnabled)
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    <Fact>
    Public Sub DisplayModeButtonLocksThePanelUntilResetMorph()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.CurrentDocumentSettings.CurrentlyEditing = True
            panel.btnDisplayMode.PerformClick()
            Assert.True(p.IsLocked)
            Assert.False(panel.btnDisplayMode.Enabled)
            Assert.False(p.CurrentDocumentSettings.CurrentlyEditing)
            Assert.True(PreviewConduit.Enabled)
            Assert.True(panel.chkDisplayMode.Checked)
            p.ClippingPlaneEnabled = False
            panel.btnResetMorph.PerformClick()
            Assert.False(p.IsLocked)
            Assert.True(panel.btnDisplayMode.Enabled)
            ' The reset applies the panel's clipping state again (its clipping box is clear).
            Assert.True(p.ClippingPlaneEnabled)
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    <Fact>
    Public Sub PreviewBoxSwitchesTheConduitsOnAndOff()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim s As DocumentSettings = BrariRexPlugIn.Instance.CurrentDocumentSettings
        Try
            panel.chkPreviewFlag.Checked = True
            Assert.True(s.UsingConduits)
            panel.chkPreviewFlag.Checked = False
            Assert.False(s.UsingConduits)
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' The shoemaker button: refused by the licence check it only reports that; behind it, it
    ' resumes the plug-in and tells so in a message box.
    <Fact>
    Public Sub ShoemakerButtonResumesThePlugInBehindTheLicence()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.IsInitialized = True
            p.IsSuspended = True
            Assert.Empty(Closing(Sub() panel.btnShoemaker.PerformClick()))
            Assert.True(p.IsSuspended)
            Dim shown As List(Of ShownWindows.Shown) = Nothing
            BehindTheLicence.Run(Sub() shown = Closing(Sub() panel.btnShoemaker.PerformClick()))
            Assert.False(p.IsSuspended)
            Assert.True(panel.Parent.Enabled)
            Assert.Single(MessageBoxes(shown))
        Finally
            p.IsInitialized = False
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' The seven run buttons and the shoemaker's second button, each as the shoemaker button:
    ' refused by the licence check it only reports that; behind it, it resumes the plug-in and
    ' tells so in a message box.
    <Fact>
    Public Sub RunButtonsResumeThePlugInBehindTheLicence()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.IsInitialized = True
            For Each name In "RunFirstCommand RunSecondCommand RunThirdCommand RunFourthCommand RunFifthCommand RunSixthCommand RunSeventhCommand ToggleShoemakerPanelAlt".Split(" "c)
                p.IsSuspended = True
                Assert.Empty(Closing(Sub() HandlerButton(panel, name).PerformClick()))
                Assert.True(p.IsSuspended, name)
                Dim shown As List(Of ShownWindows.Shown) = Nothing
                BehindTheLicence.Run(Sub() shown = Closing(Sub() HandlerButton(panel, name).PerformClick()))
                Assert.False(p.IsSuspended, name)
                Assert.Single(MessageBoxes(shown))
            Next
        Finally
            p.IsInitialized = False
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' The panel's state buttons apply its clipping state again (its clipping box is clear): the
    ' morph one unlocks the panel, the close one ends the preview and lets the panel be opened
    ' again. The two preview tools clear the preview; the options, print and settings buttons open
    ' their menus.
    <Fact>
    Public Sub StateButtonsResetThePanelAndMenuButtonsOpenTheirMenus()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.IsLocked = True
            panel.btnDisplayMode.Enabled = False
            p.IsPreviewing = True
            panel.OpenPanelButton.Enabled = False
            For Each name In {"ApplyMorphLayerState", "OnCloseCommandClick", "ResetPanelState"}
                p.ClippingPlaneEnabled = False
                HandlerButton(panel, name).PerformClick()
                Assert.True(p.ClippingPlaneEnabled, name)
            Next
            Assert.False(p.IsLocked)
            Assert.True(panel.btnDisplayMode.Enabled)
            Assert.False(p.IsPreviewing)
            Assert.True(panel.OpenPanelButton.Enabled)
            For Each name In {"ShutdownPreviewTools", "ApplyMorphSettings"}
                Preview()
                HandlerButton(panel, name).PerformClick()
                Assert.False(PreviewConduit.Enabled, name)
                Assert.Empty(PreviewConduit.PreviewObjects)
            Next
            panel.ActionButton2.PerformClick()
            Assert.True(panel.ContextMenu1.Visible)
            panel.ActionButton3.PerformClick()
            Assert.True(panel.ContextMenu2.Visible)
            HandlerButton(panel, "OnSettingsCommandClick").PerformClick()
            Assert.True(panel.SettingsHost.Visible)
        Finally
            panel.ContextMenu1.Close()
            panel.ContextMenu2.Close()
            panel.SettingsHost.Close()
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' The three layer boxes: a click first brings a plug-in that is not ready into its ready state
    ' (the start resumes it); a ready one is left as it is.
    <Fact>
    Public Sub LayerBoxesInitializeAPlugInThatIsNotReady()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            For Each box In {panel.OptionCheck8, panel.OptionCheck9, panel.OptionCheck10}
                p.IsInitialized = True
                p.IsSuspended = True
                Raise(box, "OnClick")
                Assert.True(p.IsSuspended)
                p.IsInitialized = False
                Closing(Sub() Raise(box, "OnClick"))
                Assert.False(p.IsSuspended)
            Next
        Finally
            p.IsInitialized = False
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' The credit box only tells why no credit can be used: a plug-in that is not ready clears it,
    ' a last whose credit is already used keeps it ticked.
    <Fact>
    Public Sub CreditBoxTellsWhyNoCreditIsUsed()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.IsInitialized = False
            Assert.Single(MessageBoxes(Closing(Sub() Raise(panel.OptionCheck11, "OnClick"))))
            Assert.False(panel.OptionCheck11.Checked)
            p.IsInitialized = True
            p.LastActive.MorphCreditUsed = True
            panel.OptionCheck11.Checked = True
            Assert.Single(MessageBoxes(Closing(Sub() Raise(panel.OptionCheck11, "OnClick"))))
            Assert.True(panel.OptionCheck11.Checked)
        Finally
            p.IsInitialized = False
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    <Fact>
    Public Sub LayerVisibilityShowsTheLayersAndPassesTransparenciesToThePreview()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim s As DocumentSettings = BrariRexPlugIn.Instance.CurrentDocumentSettings
        Try
            Dim layers As Layer() = {s.LayerFoot, s.LayerInsert, s.LayerBottom, s.LayerLast}
            panel.trkTransparencyInsert.Value = 5
            ' Each slider, scrolled, shows the layers again.
            For Each slider In {panel.trkTransparencyFullLast, panel.trkTransparencyInsert, panel.trkTransparencyComponent, panel.trkTransparencyLast}
                Array.ForEach(layers, Sub(l) l.IsVisible = False)
                Raise(slider, "OnScroll")
                Assert.All(layers, Sub(l) Assert.True(l.IsVisible))
            Next
            ' Only the insert's slider was moved: its transparency alone differs from the others'.
            Assert.Equal({s.LastTransparency, s.LastTransparency}, {s.FootTransparency, s.ComponentTransparency})
            Assert.NotEqual(s.LastTransparency, s.InsertTransparency)
            Assert.Equal(s.InsertTransparency, PreviewConduit.TransparencyInsert)
            Assert.Equal(s.ComponentTransparency, PreviewConduit.TransparencyComponent)
            Assert.Equal(s.LastTransparency, PreviewConduit.TransparencyLast)
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' The preview's objects, fully transparent ones too, widen the view bounds.
    Private Class Bounds
        Inherits PreviewModule.PreviewConduitClass
        Public Function Of1(doc As RhinoDoc) As BoundingBox
            Dim e = CType(Activator.CreateInstance(GetType(CalculateBoundingBoxEventArgs), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {doc, doc.Views.ActiveView}, Nothing), CalculateBoundingBoxEventArgs)
            CalculateBoundingBox(e)
            Return e.BoundingBox
        End Function
    End Class

    <Fact>
    Public Sub PreviewBoundsHoldEveryPreviewObject()
        Setup()
        Dim c As New Bounds With {.TransparencyInsert = 1.0}
        c.PreviewObjects.Add(New PreviewModule.PreviewObject With {.Geometry = Brep.CreateFromBox(TheBox), .LayerType = "LAST"})
        c.PreviewObjects.Add(New PreviewModule.PreviewObject With {.Geometry = New LineCurve(New Point3d(-5, 0, 0), New Point3d(0, 0, 90)), .LayerType = "INSERT"})
        Dim b As BoundingBox = c.Of1(RhinoDoc.ActiveDoc)
        Assert.Equal(New Point3d(-5, 0, 0), b.Min)
        Assert.Equal(New Point3d(100, 40, 90), b.Max)
    End Sub

    ' Each morph option box on the panel writes its own morph setting, on when ticked and off
    ' again when cleared.
    <Fact>
    Public Sub MorphOptionBoxesWriteTheirOwnMorphSettings()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            Dim s As New DocumentSettings()
            p.CurrentDocumentSettings = s
            Dim boxes As System.Windows.Forms.CheckBox() = {panel.OptionCheck1, panel.OptionCheck2, panel.OptionCheck3, panel.OptionCheck4, panel.OptionCheck5, panel.OptionCheck6}
            Dim flags As Func(Of Boolean()) = Function() {s.MorphSourceIsLeft, s.MorphTargetIsLeft, s.PullCurvesToTargetLast, s.PullSubDAndMeshesToTargetLast, s.MorphLast, s.MorphComponent}
            For i = 0 To 5
                Dim ticked As Integer = i
                boxes(i).Checked = True
                Assert.Equal(Enumerable.Range(0, 6).Select(Function(k) k <= ticked), flags())
            Next
            boxes(2).Checked = False
            Assert.Equal({True, True, False, True, True, True}, flags())
            Array.ForEach(boxes, Sub(b) b.Checked = False)
            Assert.DoesNotContain(True, flags())
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' With another licence type Initialize hides the credit box and its label, and it unlocks
    ' each model layer before it rebuilds the objects; the layers stay shown.
    <Fact>
    Public Sub InitializeShowsTheLastsValuesInThePanel()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.LastActive.OverallLastLength = 271
            With p.LastActive
                .ArchLength = 181 : .BallWidth = 96 : .HeelWidth = 62 : .HeelHeight = 25.4 : .OverallBallWidth = 98 : .BallGirth = 232
                .HmHf = 3 : .InstepGirth = 240 : .WaistGirth = 228 : .ToeSpring = 12
                .CLb = New LineCurve(Point3d.Origin, New Point3d(263, 0, 0)).ToNurbsCurve()
            End With
            ' The messages Initialize reports go to the command line, not into a setting.
            p.CurrentDocumentSettings.LastGeometryType = "Brep"
            ' A licence type other than the hidden table's text, as an activation leaves it, and
            ' the document's layers locked.
            p.LicenceType = "Trial"
            Dim layers As List(Of Layer) = GetType(DocumentSettings).GetProperties().Where(Function(q) q.PropertyType Is GetType(Layer)).Select(Function(q) CType(q.GetValue(p.CurrentDocumentSettings), Layer)).ToList()
            layers.ForEach(Sub(l) l.IsLocked = True)
            ' Initialize resets these settings whatever they held before.
            Dim resets As String() = ("Direction Amount RadiusSculpt RadiusSmooth SmoothingMode EdgesConstrained TopAndBottomConstrained PullToFoot " &
                "DesiredUpperThickness SourceUpperThickness UpdateInsert UpdateComponentBody UpdateGirths ForceForPullingToFoot OffsetForPullingToFoot " &
                "ForceForPullingToLast OffsetForPullingToLast PlantarScan BuildBespoke DorsalScan ReduceFootMesh CompensateForSockThickness FootModelScale " &
                "GroundPlaneIsAlreadyOnXYPlane Landmarking3D CurrentlyEditing PreviousIsLayerLastVisible PreviousIsLayerLastSurfacesVisible " &
                "PreviousIsLayerLastCurvesVisible PreviousIsLayerLastDimensionsVisible PreviousIsLayerLastDimensionLinesVisible PreviousIsLayerInsertVisible " &
                "PreviousIsLayerInsertSurfacesVisible PreviousIsLayerInsertCurvesVisible PreviousIsLayerInsertDimensionsVisible " &
                "PreviousIsLayerInsertDimensionLinesVisible PreviousIsLayerFootVisible PreviousIsLayerFootSurfacesVisible PreviousIsLayerFootCurvesVisible " &
                "PreviousIsLayerFootSurfacesOrigVisible").Split(" "c)
            Dim settings As DocumentSettings = p.CurrentDocumentSettings
            For Each name In resets
                Dim q = GetType(DocumentSettings).GetProperty(name)
                q.SetValue(settings, If(q.PropertyType Is GetType(Boolean), CObj(True), CObj(7.0)))
            Next
            panel.btnShoemaker.Enabled = True
            panel.ValueBox14.Text = "7"
            panel.ValueBox15.Text = "7"
            p.IsSuspended = True
            Rhino.Input.InputScript.Load({"4", "5", "6"})
            p.Settings.ViewNames = New String() {"Front"}
            BehindTheLicence.Run(Sub() p.Initialize(p.Doc, False, False, False))
            For Each name In resets
                Dim q = GetType(DocumentSettings).GetProperty(name)
                Assert.True(If(q.PropertyType Is GetType(Boolean), CObj(False), CObj(0.0)).Equals(q.GetValue(settings)), name)
            Next
            Assert.False(p.IsSuspended)
            Assert.Equal({4.0, 5.0, 6.0, -1, -1}, {p.LastActive.InsertDepth, p.LastActive.InsertDepthAtHeel, p.LastActive.InsertDepthAtToe, p.LastActive.SizeIndex, p.LastActive.WidthIndex})
            Assert.Equal("271", panel.ValueBox1.Text)
            Assert.Equal("181 96 62 25 98 232 3 240 240 263 228 12", String.Join(" ", {panel.ValueBox2, panel.ValueBox3, panel.ValueBox4, panel.ValueBox5,
                panel.ValueBox6, panel.ValueBox7, panel.ValueBox8, panel.ValueBox9, panel.ValueBox10, panel.ValueBox11, panel.ValueBox12, panel.ValueBox13}.Select(Function(b) b.Text)))
            ' A last that is not trimmed by the insert surface clears the last two fields.
            Assert.Equal({"", ""}, {panel.ValueBox14.Text, panel.ValueBox15.Text})
            Assert.False(panel.Parent.Enabled)
            panel.Parent.Enabled = True
            ' The side panel's buttons are switched off; the display mode button is not one of them.
            Assert.All(New System.Windows.Forms.Control() {panel.btnShoemaker, panel.btnScan, panel.btnInsert, panel.TransitionPlanesCheckBox, panel.GridModeFavoritesCheckBox,
                panel.btnShoemakerLayer, panel.btnDefaultShoeMaker, panel.btnScanLayer, panel.btnInsertLayer, panel.ComponentLayerButton,
                panel.btnTransferLastdeltaX, panel.btnTransferLastToInsert, panel.btnLengthShoe, panel.chkDisplayMode, panel.btnSectionMode,
                panel.btnToggleBrowser, panel.chkBrowser, panel.favoriteListLabel, panel.favoriteListComboBox, panel.chkPreviewFlag,
                panel.cbLayerFullLast1_Favorites, panel.cbLayerComponent_Favorites, panel.cbLayerInsert_Favorites, panel.GroupSelectFavorites,
                panel.cbLayerLastFavorites, panel.SelectPointsButton, panel.btnResetMorph, panel.trkTransparencyLast, panel.trkTransparencyComponent,
                panel.trkTransparencyInsert, panel.trkTransparencyFullLast}, Sub(c) Assert.False(c.Enabled))
            Assert.True(panel.btnDisplayMode.Enabled)
            Assert.Equal("Brep", p.CurrentDocumentSettings.LastGeometryType)
            Assert.False(panel.StatusLabel1.Visible)
            Assert.False(panel.OptionCheck11.Enabled)
            Assert.All(layers, Sub(l) Assert.True(l.IsVisible))
            Assert.Contains(layers, Function(l) Not l.IsLocked)
            Assert.Equal("LayerBottom LayerFoot LayerFootCurves LayerFootSurfaces LayerFootSurfacesOrig LayerHeelCurves LayerHeelDimensions LayerHeelSurfaces " &
                         "LayerInsert LayerInsertCurves LayerInsertDimensionLines LayerInsertDimensions LayerInsertSurfaces LayerLast LayerLastCurves " &
                         "LayerLastDimensionLines LayerLastDimensions LayerLastSurfaces",
                         String.Join(" ", GetType(DocumentSettings).GetProperties().Where(Function(q) q.PropertyType Is GetType(Layer) AndAlso
                             Not CType(q.GetValue(p.CurrentDocumentSettings), Layer).IsLocked).Select(Function(q) q.Name).OrderBy(Function(n) n, StringComparer.Ordinal)))
            Assert.Equal({False, False}, {p.Doc.Views.ActiveView.ActiveViewport.ConstructionGridVisible, p.Doc.Views.ActiveView.ActiveViewport.ConstructionAxesVisible})
            Assert.Same(p.Doc.Views.Find("Front", False), p.Doc.Views.ActiveView)
        Finally
            p.Settings.ViewNames = Nothing
            p.Doc.Views.ActiveView = p.Doc.Views.Find("Perspective", False)
            p.LicenceType = Nothing
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' A last that cannot be turned into its SubD (none is stored) gives up the trim by the insert
    ' surface, and keeps its SubD option. Behind the licence Initialize reports no refusal, and
    ' without DeleteObjects the document keeps its objects.
    <Fact>
    Public Sub InitializeDropsTheTrimByTheInsertWhenTheLastsSubDFails()
        OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim was As TextWriter = Console.Out
        Dim out As New StringWriter()
        Try
            p.LastActive.MakeSubD = True
            p.LastActive.TrimLastByInsertSurface = True
            p.LicenceType = "Trial"
            Dim doc As RhinoDoc = p.Doc
            Dim kept As Guid = doc.Objects.AddBrep(Brep.CreateFromBox(TheBox))
            ' Only a size index and a width index that both hold the table value are cleared.
            p.LastActive.WidthIndex = 2
            p.Doc = Nothing
            Console.SetOut(out)
            BehindTheLicence.Run(Sub() p.Initialize(doc, False, False, False))
            Console.SetOut(was)
            Assert.False(p.LastActive.TrimLastByInsertSurface)
            Assert.True(p.LastActive.MakeSubD)
            Assert.Equal({0, 2}, {p.LastActive.SizeIndex, p.LastActive.WidthIndex})
            Assert.Same(doc, p.Doc)
            Assert.NotNull(doc.Objects.Find(kept))
            Assert.DoesNotContain(PrivatebravoTorFunctionality.NotValidatedLicenseText, out.ToString())
        Finally
            Console.SetOut(was)
            p.LastActive.MakeSubD = False
            p.LicenceType = Nothing
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' For the edition that uses credits (the hidden table's text) the label shows the remaining
    ' count, which the refusing licence service leaves at 0.
    <Fact>
    Public Sub InitializeForTheCreditEditionShowsTheRemainingCredits()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.LicenceType = ""
            panel.OptionCheck11.Checked = True
            Closing(Sub() BehindTheLicence.Run(Sub() p.Initialize(p.Doc, False, False, False)))
            Assert.Equal("0", panel.StatusLabel1.Text)
            Assert.False(panel.OptionCheck11.Checked)
        Finally
            p.LicenceType = Nothing
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

End Class
