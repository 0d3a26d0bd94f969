Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' Joints, pins and the parts of a shoe, second half (rail-guide joint, vacuum form, the commands of
' Commands.vb, alpha joint): the work each command does behind its licence check, run through the
' host session, and the rules those files hold.
<Collection("UI")>
Public Class RailGuideAndVacuumFormTests

    Private Shared Function Box(x0 As Double, y0 As Double, z0 As Double, x1 As Double, y1 As Double, z1 As Double) As Brep
        Return Brep.CreateFromBox(New BoundingBox(New Point3d(x0, y0, z0), New Point3d(x1, y1, z1)))
    End Function

    ' A last whose body is in the document, with the bottom outline, the dorsal profile and the
    ' instep girth that place a joint; morph credit used, so the joint is not skipped.
    Private Shared Function JointLast(s As HostSession) As Last
        Dim l As New Last() With {.MorphCreditUsed = True}
        l.BL = Box(0, -40, 0, 250, 40, 80)
        l.BLID = s.Doc.Objects.AddBrep(l.BL)
        l.BLIATrimmedByOrthotic = Box(0, -40, 0, 240, 40, 80)
        l.BLIATrimmedByOrthoticID = s.Doc.Objects.AddBrep(l.BLIATrimmedByOrthotic)
        l.CLb = New PolylineCurve(New Point3d() {New Point3d(0, -40, 0), New Point3d(250, -40, 0), New Point3d(250, 40, 0), New Point3d(0, 40, 0), New Point3d(0, -40, 0)}).ToNurbsCurve()
        l.CDp = New LineCurve(New Point3d(0, 0, 80), New Point3d(250, 0, 80)).ToNurbsCurve()
        l.CIG = New Circle(New Plane(New Point3d(120, 0, 40), Vector3d.XAxis), 40).ToNurbsCurve()
        l.InstepGirthLocalPlane = New Plane(New Point3d(120, 0, 40), Vector3d.XAxis)
        Return l
    End Function

    ' The plain last's body leaves the document; the cut's place along the dorsal profile is a
    ' table ratio (0 / 0), so the section plane lies nowhere and crosses no bottom outline.
    ' Trimmed by the insert and with the ankle, the trimmed ankle body is the one taken out.
    <Fact>
    Public Sub CreateRailGuideJointTakesTheLastsBodyOutThenFindsNoSection()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.IsInitialized = True
                p.CurrentDocumentSettings.CurrentlyEditing = False
                OpenedPanel()
                Try
                    Dim plain As Last = JointLast(s)
                    p.LastActive = plain
                    Assert.Equal(Result.Failure, s.Run("CreateRailGuideJoint", New String() {}))
                    Assert.IsType(Of ArgumentOutOfRangeException)(s.LastException)
                    Assert.Null(s.Doc.Objects.Find(plain.BLID))
                    Assert.NotNull(s.Doc.Objects.Find(plain.BLIATrimmedByOrthoticID))

                    Dim trimmed As Last = JointLast(s)
                    trimmed.TrimLastByInsertSurface = True
                    trimmed.IncludeAnkleSection = True
                    p.LastActive = trimmed
                    Assert.Equal(Result.Failure, s.Run("CreateRailGuideJoint", New String() {}))
                    Assert.IsType(Of ArgumentOutOfRangeException)(s.LastException)
                    Assert.NotNull(s.Doc.Objects.Find(trimmed.BLID))
                    Assert.Null(s.Doc.Objects.Find(trimmed.BLIATrimmedByOrthoticID))
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Placed by hand, the start and end are picked on a mesh of the body, each pick repeated until
    ' confirmed; the markers, the direction line and the mesh go again, the body stays. The
    ' profile drawn at the table's zero sizes has no length to fillet, so no trim remains.
    <Fact>
    Public Sub CreateRailGuideJointPlacedByHandRepeatsEachPickUntilConfirmed()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.IsInitialized = True
                p.CurrentDocumentSettings.CurrentlyEditing = False
                Dim l As Last = JointLast(s)
                l.ManualEstablishSelection = True
                p.LastActive = l
                OpenedPanel()
                Try
                    Assert.Equal(Result.Failure, s.Run("CreateRailGuideJoint", New String() {"10,0,80", "n", "20,0,80", "y", "200,0,80", "y"}))
                    Assert.IsType(Of NullReferenceException)(s.LastException)
                    Assert.Equal(0, Rhino.Input.InputScript.Count)
                    Assert.Equal(New Guid() {l.BLID, l.BLIATrimmedByOrthoticID}, s.Doc.Objects.Select(Function(o) o.Id).ToArray())
                Finally
                    Rhino.Input.InputScript.Load(Nothing)
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' With the morph credit unused and no licence type the joint is skipped as a success; a
    ' document being edited shows its message first. Neither touches the body.
    <Fact>
    Public Sub CreateRailGuideJointSkipsWithoutMorphCreditAndWaitsForAnEdit()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.IsInitialized = True
                p.CurrentDocumentSettings.CurrentlyEditing = False
                Dim l As Last = JointLast(s)
                p.LastActive = l
                OpenedPanel()
                Try
                    l.MorphCreditUsed = False
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("CreateRailGuideJoint", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Empty(MessageBoxes(shown))

                    l.MorphCreditUsed = True
                    p.CurrentDocumentSettings.CurrentlyEditing = True
                    shown = Closing(Sub() r = s.Run("CreateRailGuideJoint", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Null(s.LastException)
                    Assert.NotNull(s.Doc.Objects.Find(l.BLID))
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    ' A flat quad at the height given, as a mesh.
    Private Shared Function Quad(z As Double) As Mesh
        Dim m As New Mesh()
        m.Vertices.Add(0, 0, z) : m.Vertices.Add(100, 0, z) : m.Vertices.Add(100, 50, z) : m.Vertices.Add(0, 50, z)
        m.Faces.AddFace(0, 1, 2, 3)
        Return m
    End Function

    ' An established last with a SubD body 10 above a flat foot, its closed form's brep and curves,
    ' the side plane beyond the form and a first measure; an insert whose top SubD lies as high.
    Friend Shared Function VacuumLast(p As BrariRexPlugIn) As Last
        p.IsInitialized = True
        p.CurrentDocumentSettings.FormAttributes = New ObjectAttributes() : p.CurrentDocumentSettings.VacuumAttributes = New ObjectAttributes() : p.CurrentDocumentSettings.CurrentlyEditing = False
        Dim l As New Last() With {.Established = True, .BLSubD = SubD.CreateFromMesh(Quad(10)), .Length = 250, .OverallLastLength = 12.34}
        l.ClosedBrep = Box(0, 0, 0, 100, 50, 10)
        l.ClosedCurve = New LineCurve(New Point3d(0, 0, 0), New Point3d(100, 0, 0)).ToNurbsCurve()
        l.EdgeCurve = l.ClosedCurve
        l.CLb = New LineCurve(New Point3d(0, 0, 0), New Point3d(0, 120, 0)).ToNurbsCurve()
        l.BaseBrep = Box(0, 0, -5, 100, 50, 0)
        l.LongHeelGirthPlane = New Plane(New Point3d(200, 0, 0), Vector3d.XAxis)
        p.LastActive = l
        p.InsertActive = New Insert() With {.InsertTopSubD = SubD.CreateFromMesh(Quad(10))}
        p.BottomActive = New Bottom()
        p.ForefootActive = New Foot() With {.FootMesh = Quad(0)}
        p.Settings.BottomAdded = False
        Return l
    End Function

    Private Shared Function Heights(form As SubD) As Double()
        Return Enumerable.Range(1, 4).Select(Function(i) form.Vertices.Find(CUInt(i)).ControlNetPoint.Z).ToArray()
    End Function

    ' The closed form, made afresh from the last's SubD, is pulled onto the foot: every vertex
    ' snaps to the foot's mesh (no blend: the table's zero limits blend nothing back). Measuring
    ' turned off (the first option), the panel shows the measures and the pipe curve's length.
    <Fact>
    Public Sub VacuumFormPullsTheClosedFormOntoTheFoot()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                Dim l As Last = VacuumLast(p)
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("VacuumForm", New String() {"#1", ""}))
                    Assert.Null(s.LastException)
                    Assert.False(p.CurrentDocumentSettings.VacuumMeasure)
                    Assert.Equal(New Double() {0, 0, 0, 0}, Heights(l.ClosedForm))
                    Assert.Equal(New Double() {10, 10, 10, 10}, Heights(l.BLSubD))
                    Assert.Same(l.ClosedForm, s.Doc.Objects.Find(l.ClosedFormID).Geometry)
                    Assert.Equal(1, s.Doc.Objects.Count)
                    Assert.Equal("12.3", panel.txtMeasure1.Text)
                    Assert.Equal("120", panel.txtOutlineLength.Text)
                    Assert.True(s.Doc.Views.RedrawEnabled)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Measuring on, as it starts for a form: a section plane that misses the form (the stand-in
    ' cuts nothing) keeps no curve and shows a zero length, and redraw is back on at the end.
    <Fact>
    Public Sub VacuumFormMeasuresASectionThatMissesTheFormAsZero()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                Dim l As Last = VacuumLast(p)
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("VacuumForm", New String() {""}))
                    Assert.Null(s.LastException)
                    Assert.Null(l.SectionCurve7)
                    Assert.Equal("0", panel.txtSection7.Text)
                    Assert.True(s.Doc.Views.RedrawEnabled)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' With an included insert and a last that is not a SubD, the insert is offered and chosen: its
    ' SubD, a copy of its top, is dropped along vertical rays of the table's zero length, which
    ' meet no foot, so it stays where it was and is added as the insert's vacuum object.
    <Fact>
    Public Sub VacuumFormOnTheInsertDropsAlongRaysOfNoLength()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                Dim l As Last = VacuumLast(p)
                p.InsertActive.IncludeInsert = True
                OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("VacuumForm", New String() {"Insert", ""}))
                    Assert.Null(s.LastException)
                    Assert.Null(l.ClosedForm)
                    Assert.Equal(New Double() {10, 10, 10, 10}, Heights(p.InsertActive.SubD))
                    Assert.NotSame(p.InsertActive.InsertTopSubD, p.InsertActive.SubD)
                    Assert.Same(p.InsertActive.SubD, s.Doc.Objects.Find(p.InsertActive.SubDID).Geometry)
                    Assert.Equal(1, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Its stops, each with a message and nothing made: a last not yet established (with no licence
    ' type), a bottom already added (a failure) and a last without a SubD body.
    <Fact>
    Public Sub VacuumFormStopsWithoutALastABodyOrWithABottomAdded()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                Dim l As Last = VacuumLast(p)
                OpenedPanel()
                Try
                    Dim r As Result
                    l.Established = False
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("VacuumForm", New String() {}))))
                    Assert.Equal(Result.Success, r)
                    l.Established = True
                    p.Settings.BottomAdded = True
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("VacuumForm", New String() {}))))
                    Assert.Equal(Result.Failure, r)
                    p.Settings.BottomAdded = False
                    l.BLSubD = Nothing
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("VacuumForm", New String() {}))))
                    Assert.Equal(Result.Success, r)
                    Assert.Null(l.ClosedForm)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    p.Settings.BottomAdded = False
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
End Class
