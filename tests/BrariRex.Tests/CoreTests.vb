Imports System.IO
Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Display
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' The plug-in's core: its document handlers, the store/restore of a design as text, the panel, the
' licence refusal and the preview conduit's bounds.
<Collection("UI")>
Public Class CoreTests

    Private Shared ReadOnly TheBox As New BoundingBox(New Point3d(0, 0, 10), New Point3d(100, 40, 60))

    Private Shared Function Setup() As BrariRexPlugIn
        HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last With {.BLS = Brep.CreateFromBox(TheBox)}
        p.InsertActive = New Insert()
        p.BottomActive = New Bottom()
        p.ForefootActive = New Foot()
        p.CurrentDocumentSettings = New DocumentSettings With {.LayerFoot = New Layer, .LayerInsert = New Layer, .LayerBottom = New Layer, .LayerLast = New Layer}
        p.Doc = RhinoDoc.ActiveDoc
        Return p
    End Function

    Private Shared Sub Preview()
        PreviewConduit.AddPreviewObject(Brep.CreateFromBox(TheBox), "LAST")
        Assert.True(PreviewConduit.Enabled)
    End Sub

    <Fact>
    Public Sub NewDocumentRemovesThePreview()
        Setup()
        Preview()
        RhinoDoc.Create("")
        Assert.False(PreviewConduit.Enabled)
        Assert.Empty(PreviewConduit.PreviewObjects)
    End Sub

    <Fact>
    Public Sub ClosedDocumentSuspendsThePlugInAndRemovesThePreview()
        Dim p As BrariRexPlugIn = Setup()
        p.IsInitialized = True
        p.CurrentDocumentSettings.CurrentlyEditing = True
        p.CurrentDocumentSettings.UsingConduits = True
        Preview()
        RhinoDoc.ActiveDoc.Close()
        Assert.False(p.IsInitialized)
        Assert.True(p.IsSuspended)
        Assert.False(p.CurrentDocumentSettings.CurrentlyEditing)
        Assert.False(p.CurrentDocumentSettings.UsingConduits)
        Assert.False(PreviewConduit.Enabled)
        Assert.Empty(PreviewConduit.PreviewObjects)
    End Sub

    <Fact>
    Public Sub DesignStoredAsTextIsRestored()
        Dim p As BrariRexPlugIn = Setup()
        Dim plane As New Plane(New Point3d(1, 2, 3), New Vector3d(0, 1, 0))
        p.LastActive.BLV = Brep.CreateFromBox(TheBox)
        p.LastActive.Arch2GirthLocalPlane = plane
        p.StoreGeometriesAsJsonStrings()
        p.LastActive.BLV = Nothing
        p.LastActive.Arch2GirthLocalPlane = Plane.WorldXY
        p.GetGeometryFromStoredString()
        Assert.Equal(TheBox.Max, p.LastActive.BLV.GetBoundingBox(True).Max)
        Assert.True(plane = p.LastActive.Arch2GirthLocalPlane)
    End Sub

    Private Shared Function OpenedPanel() As BrariRexPanel
        Dim p As BrariRexPlugIn = Setup()
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Panels.OpenPanel(BrariRexPanel.PanelId)
        Assert.NotNull(p.m_UserControl)
        Return p.m_UserControl
    End Function

    <Fact>
    Public Sub OpenedPanelIsThePlugInsPanelUntilClosed()
        Dim panel As BrariRexPanel = OpenedPanel()
        Assert.True(panel.Visible)
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Assert.Null(BrariRexPlugIn.Instance.m_UserControl)
    End Sub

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
            panel.btnResetMorph.PerformClick()
            Assert.False(p.IsLocked)
            Assert.True(panel.btnDisplayMode.Enabled)
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    <Fact>
    Public Sub LayerVisibilityShowsTheLayersAndPassesTransparenciesToThePreview()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim s As DocumentSettings = BrariRexPlugIn.Instance.CurrentDocumentSettings
        Try
            s.LayerInsert.IsVisible = False
            s.LayerLast.IsVisible = False
            panel.trkTransparencyInsert.Value = 5
            panel.UpdateLayerVisibility()
            Assert.True(s.LayerInsert.IsVisible)
            Assert.True(s.LayerLast.IsVisible)
            Assert.Equal(s.InsertTransparency, PreviewConduit.TransparencyInsert)
            Assert.Equal(s.LastTransparency, PreviewConduit.TransparencyLast)
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    <Fact>
    Public Sub RefusedActivationLeavesTheLicenceUnvalidated()
        Dim p As BrariRexPlugIn = Setup()
        Dim was As TextWriter = Console.Out
        Dim out As New StringWriter()
        Console.SetOut(out)
        Try
            Dim respo = LicenseKeyActivation.ActivatebravoTorLicense(PrivatebravoTorFunctionality.Token, BrariRexValidation.ProductID, PrivatebravoTorFunctionality.GetHardwareFingerPrint())
            Assert.Null(LicenseKeyActivation.CheckActivatedLicense(BrariRexValidation.licenseKey, respo))
            Assert.False(p.CheckLicense())
            p.Preview()
        Finally
            Console.SetOut(was)
        End Try
        Assert.False(p.IsLicenseValid)
        Assert.Contains("Activation:", out.ToString())
        Assert.Contains(PrivatebravoTorFunctionality.NotValidatedLicenseText, out.ToString())
    End Sub

    <Fact>
    Public Sub SameMachineGivesTheSameFingerprint()
        Dim f As String = PrivatebravoTorFunctionality.GetHardwareFingerPrint()
        Assert.Equal(64, f.Length)
        Assert.Equal(f, PrivatebravoTorFunctionality.GetHardwareFingerPrint())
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

    ' With another licence type Initialize hides the credit box and its label, and it unlocks
    ' each model layer before it rebuilds the objects; the layers stay shown.
    <Fact>
    Public Sub InitializeShowsTheLastsValuesInThePanel()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.LastActive.OverallLastLength = 271
            ' The messages Initialize reports go to the command line, not into a setting.
            p.CurrentDocumentSettings.LastGeometryType = "Brep"
            ' A licence type other than the hidden table's text, as an activation leaves it, and
            ' the document's layers, as the document read leaves them.
            p.LicenceType = "Trial"
            Dim layers As New List(Of Layer)
            For Each layerSetting In GetType(DocumentSettings).GetProperties().Where(Function(s) s.PropertyType Is GetType(Layer))
                layers.Add(New Layer() With {.IsLocked = True})
                layerSetting.SetValue(p.CurrentDocumentSettings, layers.Last())
            Next
            BehindTheLicence.Run(Sub() p.Initialize(p.Doc, False, False, False))
            Assert.Equal("271", panel.ValueBox1.Text)
            Assert.Equal("Brep", p.CurrentDocumentSettings.LastGeometryType)
            Assert.False(panel.StatusLabel1.Visible)
            Assert.False(panel.OptionCheck11.Enabled)
            Assert.All(layers, Sub(l) Assert.True(l.IsVisible))
            Assert.Contains(layers, Function(l) Not l.IsLocked)
        Finally
            p.LicenceType = Nothing
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

    ' A last that cannot be turned into its SubD (none is stored) gives up the trim by the insert
    ' surface, and keeps its SubD option.
    <Fact>
    Public Sub InitializeDropsTheTrimByTheInsertWhenTheLastsSubDFails()
        OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            p.LastActive.MakeSubD = True
            p.LastActive.TrimLastByInsertSurface = True
            p.LicenceType = "Trial"
            For Each layerSetting In GetType(DocumentSettings).GetProperties().Where(Function(s) s.PropertyType Is GetType(Layer))
                layerSetting.SetValue(p.CurrentDocumentSettings, New Layer())
            Next
            BehindTheLicence.Run(Sub() p.Initialize(p.Doc, False, False, False))
            Assert.False(p.LastActive.TrimLastByInsertSurface)
            Assert.True(p.LastActive.MakeSubD)
        Finally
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
            For Each layerSetting In GetType(DocumentSettings).GetProperties().Where(Function(s) s.PropertyType Is GetType(Layer))
                layerSetting.SetValue(p.CurrentDocumentSettings, New Layer())
            Next
            Closing(Sub() BehindTheLicence.Run(Sub() p.Initialize(p.Doc, False, False, False)))
            Assert.Equal("0", panel.StatusLabel1.Text)
        Finally
            p.LicenceType = Nothing
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Sub

End Class
