Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' The insert's add steps: the build button's Initialize reaches the insert's AddDocumentObjects
' (Insert.AddDocumentObjects) after the last's; the insert's stations (Insert.AddGeometryObjects, Insert.AddCurvesToDocument) put their curves and
' dimensions into the document and keep the ids on the insert; ApplyLayerFilters runs a station
' only when its key is being edited.
<Collection("UI")>
Public Class InsertAddStepsTests

    Private Shared Function Curve(length As Double) As NurbsCurve
        Return New LineCurve(Point3d.Origin, New Point3d(length, 0, 0)).ToNurbsCurve()
    End Function

    Private Shared Function Linear(length As Double) As LinearDimension
        Return New LinearDimension(Plane.WorldXY, New Point2d(0, 0), New Point2d(length, 0), New Point2d(length / 2, 5))
    End Function

    Private Shared Function Angular() As AngularDimension
        Return New AngularDimension(New Arc(Plane.WorldXY, 10, Math.PI / 6), 2)
    End Function

    Private Shared Function GeometryOf(doc As RhinoDoc, id As Guid) As GeometryBase
        Dim o As RhinoObject = doc.Objects.FindId(id)
        Return If(o Is Nothing, Nothing, o.Geometry)
    End Function

    ' The plug-in with a new last and insert, and settings whose attribute sets are all made and
    ' whose switches this class's tests turn on are off.
    Private Shared Function Loaded() As BrariRexPlugIn
        HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        With p.CurrentDocumentSettings
            .ObjectsBeingEdited = Nothing : .ShowFullCrossSections = Nothing : .ShowLinearDimensions = Nothing : .ShowSurfacesWhenUpdating = Nothing
        End With
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.BottomActive = New Bottom()
        p.ForefootActive = New Foot()
        For Each attributeSetting In GetType(DocumentSettings).GetProperties().Where(Function(s) s.Name.EndsWith("Attributes") AndAlso s.CanWrite AndAlso s.GetValue(p.CurrentDocumentSettings) Is Nothing AndAlso (s.PropertyType Is GetType(Object) OrElse s.PropertyType Is GetType(ObjectAttributes)))
            attributeSetting.SetValue(p.CurrentDocumentSettings, New ObjectAttributes())
        Next
        Return p
    End Function

    ' The build button with the insert included: the last's objects go in first and keep their
    ' ids; the insert's add step follows and stops at its first attribute set, whose argument
    ' count and member name are hidden table entries (empty here), so the insert keeps no id, and
    ' the bottom's add, which comes after it with no Try around, is not reached.
    <Fact>
    Public Sub BuildButtonAddsTheLastThenStopsInTheInsertsFirstHiddenAttributeSet()
        Dim p As BrariRexPlugIn = Loaded()
        p.LicenceType = "Trial"
        p.IsInitialized = False
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Panels.OpenPanel(BrariRexPanel.PanelId)
        Dim panel As BrariRexPanel = p.m_UserControl
        Try
            Dim l As Last = p.LastActive
            l.CLb = Curve(260) : l.CLt = Curve(90) : l.CDp = Curve(120) : l.CHp = Curve(70) : l.CCL = Curve(250)
            Dim i As Insert = p.InsertActive
            i.IncludeInsert = True
            i.HProfileCS = Curve(30) : i.TProfileCS = Curve(40)
            Dim b As Bottom = p.BottomActive
            b.IncludeBottom = True
            b.CSB = Curve(240)
            p.CurrentDocumentSettings.ObjectsBeingEdited = New List(Of String) From {""}
            p.CurrentDocumentSettings.ShowFullCrossSections = True
            BehindTheLicence.Run(Sub() GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(panel.OptionCheck8, {EventArgs.Empty}))
            Dim doc As RhinoDoc = p.Doc
            Assert.Same(l.CLb, GeometryOf(doc, l.CLbID))
            Assert.Same(l.CHp, GeometryOf(doc, l.CHpID))
            Assert.Equal(Guid.Empty, i.TopEdgeID)
            Assert.Equal(Guid.Empty, i.HProfileCSID)
            Assert.DoesNotContain(doc.Objects, Function(o) o.Geometry Is i.HProfileCS)
            Assert.Equal(Guid.Empty, b.CSBID)
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
            p.LicenceType = Nothing
            p.IsInitialized = False
        End Try
    End Sub

    ' The profile station sets its plane as the one being edited, adds both profiles, the foot's
    ' heel profile and the last's four profile curves, and the dimension groups whose display
    ' setting is not on (a group shown on is left out); each id is kept on the insert.
    <Fact>
    Public Sub ProfileStationAddsItsCurvesAndTheDimensionGroupsNotSwitchedOn()
        Dim p As BrariRexPlugIn = Loaded()
        Dim doc As RhinoDoc = p.Doc
        Dim l As Last = p.LastActive
        l.CLbcxz = Curve(255) : l.CHp = Curve(70) : l.CLt = Curve(90) : l.CDp = Curve(120)
        Dim i As Insert = p.InsertActive
        i.HProfileLocalPlane = New Plane(New Point3d(0, 0, 7), Vector3d.XAxis)
        i.HProfileCS = Curve(30) : i.TProfileCS = Curve(40) : i.FootCurveHProfileCS = Curve(33)
        i.DArchLength = Linear(150) : i.DHContactDepth = Linear(4)
        i.DTProfileCSCPPosterior = Linear(6) : i.DTProfileCS1 = Curve(3) : i.DHProfileCS3 = Curve(2)
        i.DTProfileCSAngle = Angular() : i.DHProfileCSAngle = Angular()
        i.DForeFootTwistAngle = New RadialDimension()
        p.CurrentDocumentSettings.ShowLinearDimensions = True
        i.AddGeometryObjects(doc, False)
        Assert.Equal(i.HProfileLocalPlane, p.CurrentDocumentSettings.PlaneBeingEdited)
        Assert.Same(i.HProfileCS, GeometryOf(doc, i.HProfileCSID))
        Assert.Same(i.TProfileCS, GeometryOf(doc, i.TProfileCSID))
        Assert.Equal(33, CType(GeometryOf(doc, i.FootCurveHProfileCSID), Rhino.Geometry.Curve).GetLength(), 6)
        Assert.Same(l.CLbcxz, GeometryOf(doc, i.LastCurveCLbcxzID))
        Assert.Same(l.CHp, GeometryOf(doc, i.LastCurveCHpID))
        Assert.Same(l.CDp, GeometryOf(doc, i.LastCurveCDpID))
        ' The linear group is shown on, so the arch length and the depths are not added.
        Assert.Equal(Guid.Empty, i.DArchLengthID)
        Assert.Equal(Guid.Empty, i.DHContactDepthID)
        Assert.Same(i.DTProfileCSCPPosterior, GeometryOf(doc, i.DTProfileCSCPPosteriorID))
        Assert.Same(i.DTProfileCS1, GeometryOf(doc, i.DTProfileCS1ID))
        Assert.Same(i.DHProfileCS3, GeometryOf(doc, i.DHProfileCS3ID))
        Assert.Same(i.DHProfileCSAngle, GeometryOf(doc, i.DHProfileCSAngleID))
        Assert.Same(i.DForeFootTwistAngle, GeometryOf(doc, i.DForeFootTwistAngleID))
    End Sub

    ' A station's cross-section list is added curve by curve, the list's id slot keeping the last
    ' one; an empty list, or the setting that shows surfaces while updating, adds the station's
    ' single curve instead, and with that setting the last's station curve is left out.
    <Fact>
    Public Sub HeelContactStationAddsItsCrossSectionsOrItsSingleCurve()
        Dim p As BrariRexPlugIn = Loaded()
        Dim doc As RhinoDoc = p.Doc
        Dim i As Insert = p.InsertActive
        i.HContactLocalPlane = New Plane(New Point3d(5, 0, 0), Vector3d.XAxis)
        Dim first As NurbsCurve = Curve(11), second As NurbsCurve = Curve(12)
        i.HContactCrossSections = New List(Of NurbsCurve) From {first, second}
        i.HContactCS = Curve(20) : i.LastCurveHContactCS = Curve(21)
        i.DHContactCSmHeight = Linear(9) : i.DHContactCSlAngle = Angular()
        i.AddNurbsCurves(doc, False)
        Assert.Equal(i.HContactLocalPlane, p.CurrentDocumentSettings.PlaneBeingEdited)
        Assert.Contains(doc.Objects, Function(o) o.Geometry Is first)
        Assert.Same(second, GeometryOf(doc, i.HContactCrossSectionsID))
        Assert.Equal(Guid.Empty, i.HContactCSID)
        Assert.Same(i.LastCurveHContactCS, GeometryOf(doc, i.LastCurveHContactCSID))
        Assert.Same(i.DHContactCSmHeight, GeometryOf(doc, i.DHContactCSmHeightID))
        Assert.Same(i.DHContactCSlAngle, GeometryOf(doc, i.DHContactCSlAngleID))

        i.HContactCrossSections = New List(Of NurbsCurve)()
        i.AddNurbsCurves(doc, False)
        Assert.Same(i.HContactCS, GeometryOf(doc, i.HContactCSID))

        Dim updating As New Insert With {.HContactCrossSections = New List(Of NurbsCurve) From {Curve(13)}, .HContactCS = Curve(22), .LastCurveHContactCS = Curve(23)}
        p.InsertActive = updating
        p.CurrentDocumentSettings.ShowSurfacesWhenUpdating = True
        updating.AddNurbsCurves(doc, False)
        Assert.Same(updating.HContactCS, GeometryOf(doc, updating.HContactCSID))
        Assert.Equal(Guid.Empty, updating.HContactCrossSectionsID)
        Assert.Equal(Guid.Empty, updating.LastCurveHContactCSID)
    End Sub

    ' The Mm station adds its depth only for an insert that is not a shell; the depths page draws
    ' on the world plane and adds the A1 to T depths, the Mm one under the same rule.
    <Fact>
    Public Sub TheMmDepthIsAddedOnlyForAnInsertThatIsNotAShell()
        Dim p As BrariRexPlugIn = Loaded()
        Dim doc As RhinoDoc = p.Doc
        Dim i As Insert = p.InsertActive
        i.MmLocalPlane = New Plane(New Point3d(0, 90, 0), Vector3d.YAxis)
        i.MmCS = Curve(50) : i.DMmCSmHeight = Linear(8) : i.DMmDepth = Linear(5)
        i.DA1Depth = Linear(1) : i.DTDepth = Linear(2)
        i.IsShell = True
        i.AddCurvesToDocument(doc, False)
        Assert.Same(i.MmCS, GeometryOf(doc, i.MmCSID))
        Assert.Same(i.DMmCSmHeight, GeometryOf(doc, i.DMmCSmHeightID))
        Assert.Equal(Guid.Empty, i.DMmDepthID)
        i.AddPageObjectsToDocument(doc, False)
        Assert.Equal(Plane.WorldXY, p.CurrentDocumentSettings.PlaneBeingEdited)
        Assert.Same(i.DA1Depth, GeometryOf(doc, i.DA1DepthID))
        Assert.Same(i.DTDepth, GeometryOf(doc, i.DTDepthID))
        Assert.Equal(Guid.Empty, i.DMmDepthID)
        i.IsShell = False
        i.AddCurvesToDocument(doc, False)
        Assert.Same(i.DMmDepth, GeometryOf(doc, i.DMmDepthID))
    End Sub

    ' ApplyLayerFilters runs no station when the keys being edited hold none of theirs, and the
    ' options step not while the full cross sections are shown; the document is left as it was.
    <Fact>
    Public Sub ApplyLayerFiltersRunsNoStationWhoseKeyIsNotBeingEdited()
        Dim p As BrariRexPlugIn = Loaded()
        Dim doc As RhinoDoc = p.Doc
        Dim i As Insert = p.InsertActive
        i.HProfileCS = Curve(30) : i.HContactCS = Curve(20)
        p.CurrentDocumentSettings.ObjectsBeingEdited = New List(Of String) From {"Spine"}
        p.CurrentDocumentSettings.ShowFullCrossSections = True
        Dim count As Integer = doc.Objects.Count()
        i.ApplyLayerFilters(doc)
        Assert.Equal(count, doc.Objects.Count())
        Assert.Equal(Guid.Empty, i.HProfileCSID)
    End Sub

End Class
