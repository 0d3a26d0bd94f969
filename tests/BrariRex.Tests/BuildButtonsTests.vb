Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' The panel's build buttons: behind the licence, a button pressed while the plug-in is not ready
' runs Initialize with its add step, which puts the last's, the insert's and the bottom's objects
' into the document and keeps their ids on the designs.
<Collection("UI")>
Public Class BuildButtonsTests

    Private Shared Function Curve(length As Double) As NurbsCurve
        Return New LineCurve(Point3d.Origin, New Point3d(length, 0, 0)).ToNurbsCurve()
    End Function

    Private Shared Function Linear(length As Double) As LinearDimension
        Return New LinearDimension(Plane.WorldXY, New Point2d(0, 0), New Point2d(length, 0), New Point2d(length / 2, 5))
    End Function

    Private Shared Function OpenedPanel() As BrariRexPanel
        HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.BottomActive = New Bottom()
        p.ForefootActive = New Foot()
        p.LicenceType = "Trial"
        p.IsInitialized = False
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Panels.OpenPanel(BrariRexPanel.PanelId)
        Return p.m_UserControl
    End Function

    ' Presses the panel's first layer button (its click handler), as the user does.
    Private Shared Sub PressBuildButton(panel As BrariRexPanel)
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(panel.OptionCheck8, {EventArgs.Empty})
    End Sub

    Private Shared Function GeometryOf(doc As RhinoDoc, id As Guid) As GeometryBase
        Dim o As RhinoObject = doc.Objects.FindId(id)
        Return If(o Is Nothing, Nothing, o.Geometry)
    End Function

    ' The last's profile curves, its centre line, a linear dimension, a control point spacing
    ' curve and an angular and a radial dimension go into the document, each id kept on the last;
    ' the bottom of the product type the document's code names adds its outline and its
    ' dimensions, each id kept on the bottom (a marker curve's id is not kept).
    <Fact>
    Public Sub BuildButtonAddsTheLastAndTheBottomToTheDocument()
        Dim panel As BrariRexPanel = OpenedPanel()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Try
            Dim l As Last = p.LastActive
            l.CLb = Curve(260) : l.CLt = Curve(90) : l.CDp = Curve(120) : l.CHp = Curve(70) : l.CCL = Curve(250)
            l.DHeelHeight = Linear(25)
            l.DCHMxy1 = Curve(12)
            l.DAHm = New AngularDimension(New Arc(Plane.WorldXY, 10, Math.PI / 6), 2)
            l.DCLTWSquareToeMedialRad = New RadialDimension()
            l.CLbxyViewingPlane = New Plane(New Point3d(0, 0, 5), Vector3d.ZAxis)
            Dim b As Bottom = p.BottomActive
            b.IncludeBottom = True
            b.CSB = Curve(240) : b.DHeelBottomLengthForHeelBottom = Linear(60) : b.DPosteriorMedialBorderCPp = Linear(8)
            b.DPosteriorMedialBorder1 = Curve(4) : b.DSupportToeMedialAngle = New RadialDimension()
            ' The code the product type is matched with, and the document's setting that keeps the
            ' follow-up (the bottom's rebuild for its kind) from running.
            p.CurrentDocumentSettings.ObjectsBeingEdited = New List(Of String) From {""}
            p.CurrentDocumentSettings.ShowFullCrossSections = True
            BehindTheLicence.Run(Sub() PressBuildButton(panel))
            Dim doc As RhinoDoc = p.Doc
            Assert.Same(l.CLb, GeometryOf(doc, l.CLbID))
            Assert.Same(l.CLt, GeometryOf(doc, l.CLtID))
            Assert.Same(l.CDp, GeometryOf(doc, l.CDpID))
            Assert.Same(l.CHp, GeometryOf(doc, l.CHpID))
            Assert.Equal(250, CType(GeometryOf(doc, l.CCLID), Rhino.Geometry.Curve).GetLength(), 6)
            Assert.Same(l.DHeelHeight, GeometryOf(doc, l.DHeelHeightID))
            Assert.Same(l.DCHMxy1, GeometryOf(doc, l.DCHMxy1ID))
            Assert.Same(l.DAHm, GeometryOf(doc, l.DAHmID))
            ' The square toe's radii belong to one toe style; the table's style matches another.
            Assert.Equal(Guid.Empty, l.DCLTWSquareToeMedialRadID)
            Assert.Same(b.CSB, GeometryOf(doc, b.CSBID))
            Assert.Same(b.DHeelBottomLengthForHeelBottom, GeometryOf(doc, b.DHeelBottomLengthForHeelBottomID))
            Assert.Same(b.DPosteriorMedialBorderCPp, GeometryOf(doc, b.DPosteriorMedialBorderCPpID))
            Assert.Same(b.DSupportToeMedialAngle, GeometryOf(doc, b.DSupportToeMedialAngleId))
            Assert.Contains(doc.Objects, Function(o) o.Geometry Is b.DPosteriorMedialBorder1)
            ' The bottom's product type draws its dimensions on the world XY plane, after the
            ' last's viewing plane.
            Assert.Equal(Plane.WorldXY, p.CurrentDocumentSettings.PlaneBeingEdited)
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
            p.LicenceType = Nothing
            p.IsInitialized = False
        End Try
    End Sub

    ' The bottom's commit (the sole's 2D curves): a bottom type adds its four outline curves under
    ' their names with the bottom attributes and keeps their ids; cancelled, it stops there, and
    ' the coupler of a last not separated is only previewed. The coupler types add nothing when
    ' cancelled.
    <Fact>
    Public Sub BottomCommitAddsTheSolesOutlineAndStopsWhenCancelled()
        HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last()
        p.BottomActive = New Bottom With {.BottomTypeByNumber = 13, .Bottom2D = Curve(200), .BottomL2D = Curve(90), .BottomR2D = Curve(95), .BottomD2D = Curve(20)}
        p.CurrentDocumentSettings.COPAttributes = New ObjectAttributes()
        Dim doc As RhinoDoc = RhinoDoc.ActiveDoc
        Dim b As Bottom = p.BottomActive
        Assert.True(b.CommitObject(doc, True))
        Assert.Equal("Bottom2D BottomL2D BottomR2D BottomD2D", String.Join(" ", {b.Bottom2DID, b.BottomL2DID, b.BottomR2DID, b.BottomD2DID}.Select(Function(id) doc.Objects.FindId(id).Attributes.Name)))
        Assert.Same(b.BottomD2D, GeometryOf(doc, b.BottomD2DID))
        ' Not cancelled, an active bottom whose last is not separated previews its coupler.
        b.IncludeBottom = True
        b.Coupler2D_Upper = Curve(30)
        PreviewModule.PreviewConduit.PreviewObjects.Clear()
        Assert.True(b.CommitObject(doc, False))
        Assert.Equal(Guid.Empty, b.Coupler2D_UpperID)
        Assert.Contains(PreviewModule.PreviewConduit.PreviewObjects, Function(o) o.Geometry Is b.Coupler2D_Upper AndAlso o.LayerType = "Preview")
        ' A coupler type cancelled adds nothing.
        Dim count As Integer = doc.Objects.Count()
        b.BottomTypeByNumber = 24
        Assert.True(b.CommitObject(doc, True))
        Assert.Equal(count, doc.Objects.Count())
        PreviewModule.PreviewConduit.PreviewObjects.Clear()
    End Sub

    ' The shoe's body design needs the last's SubD: a last that makes none stops it with a message;
    ' the bottom's build flag is written (the table's value) before the check.
    <Fact>
    Public Sub ShoeBodyDesignStopsWhenTheLastMakesNoSubD()
        HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last With {.MakeSubD = False}
        p.BottomActive = New Bottom With {.BuildBottomBody = True}
        p.CurrentDocumentSettings = New DocumentSettings()
        Dim result As Boolean = True
        Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() result = p.BottomActive.DesignBodyForShoes(RhinoDoc.ActiveDoc))
        Assert.False(result)
        Assert.Single(shown)
        Assert.False(p.BottomActive.BuildBottomBody)
    End Sub

End Class
