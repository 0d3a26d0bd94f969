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
Public Class Part42bTests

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
                p.CurrentDocumentSettings = New DocumentSettings() With {.LastAttributes = New ObjectAttributes()}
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
                p.CurrentDocumentSettings = New DocumentSettings() With {.LastAttributes = New ObjectAttributes()}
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
                p.CurrentDocumentSettings = New DocumentSettings() With {.LastAttributes = New ObjectAttributes()}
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
End Class
