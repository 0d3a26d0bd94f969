Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.UI

' The insert's toe, thong and flatten commands: the work each does behind its licence check, run through the
' host session.
<Collection("UI")>
Public Class ToeCommandsTests

    ' The crest sets up the plug-in's view, reads the drawn line back as the newest object and
    ' deletes it before projecting it onto the insert. The stand-in projects nothing, so the
    ' projection is empty, as for a line that misses the insert, and the command ends with the
    ' table's result (zero: Success). The hidden tables give 0, so every switch the command sets
    ' is set off.
    <Fact>
    Public Sub ToeCrestDeletesTheDrawnLineBeforeItsProjectionOntoTheInsertFails()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = False}
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.InsertActive = New Insert()
                    p.Settings.ViewNames = New String() {"Top"}
                    p.IsSuspended = True
                    p.IsInitialized = True
                    panel.Parent.Enabled = True
                    s.Doc.Views.Find("Top", False).Maximized = True
                    Dim id As Guid = s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0)))
                    Rhino.ApplicationSettings.ModelAidSettings.OsnapModes = Rhino.ApplicationSettings.OsnapModes.Near
                    Assert.Equal(Result.Success, s.Run("CreateToeCrest", New String() {}))
                    Assert.Equal(Rhino.ApplicationSettings.OsnapModes.None, Rhino.ApplicationSettings.ModelAidSettings.OsnapModes)
                    Assert.Null(s.LastException)
                    Assert.Null(s.Doc.Objects.Find(id))
                    Assert.False(p.IsInitialized)
                    Assert.Same(s.Doc, p.Doc)
                    Assert.Same(s.Doc.Views.Find("Top", False), s.Doc.Views.ActiveView)
                    Assert.False(s.Doc.Views.ActiveView.Maximized)
                    Assert.False(s.Doc.Views.RedrawEnabled)
                    Assert.False(p.IsSuspended)
                    Assert.False(panel.Parent.Enabled)
                Finally
                    p.Settings.ViewNames = Nothing
                    s.Doc.Views.RedrawEnabled = True
                    s.Doc.Views.Find("Top", False).Maximized = False
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The ridge resumes the plug-in and switches the panel by the table (off), takes its rail from
    ' the insert's top edges, reads the two picks and the depth, and builds its profiles in arrays
    ' sized by the hidden tables. Sized 0, the first profile fails the index, before the insert's
    ' body or its document object are touched.
    <Fact>
    Public Sub ToeRidgeStopsAtItsProfilesAndKeepsTheInsertBody()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = False}
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim body As Brep = Brep.CreateFromBox(New BoundingBox(0, 0, 0, 100, 40, 5))
                    p.InsertActive = New Insert With {.InsertTop = Brep.CreateFromBox(New BoundingBox(0, 0, 0, 100, 40, 5)), .InsertBody = body}
                    p.LastActive = New Last With {.CHp = NurbsCurve.CreateFromLine(New Line(New Point3d(0, 0, 5), New Point3d(100, 0, 5)))}
                    p.ForefootActive = New Foot With {.Length = 250}
                    p.Settings.ViewNames = New String() {"Top"}
                    Dim id As Guid = s.Doc.Objects.AddBrep(body)
                    p.InsertActive.InsertBodyID = id
                    p.IsSuspended = True
                    panel.Parent.Enabled = True
                    Assert.Equal(Result.Failure, s.Run("CreateToeRidge", New String() {"10,0,5", "80,0,5", "3"}))
                    Assert.Equal(0, Rhino.Input.InputScript.Count)
                    Assert.False(p.IsSuspended)
                    Assert.False(panel.Parent.Enabled)
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.NotNull(s.Doc.Objects.Find(id))
                    Assert.Equal(id, p.InsertActive.InsertBodyID)
                    Assert.Same(body, p.InsertActive.InsertBody)
                    Assert.Same(s.Doc, p.Doc)
                    Assert.Same(s.Doc.Views.Find("Top", False), s.Doc.Views.ActiveView)
                Finally
                    p.Settings.ViewNames = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A depth prompt left without an answer cancels the ridge before it is built: the insert's
    ' body, its id and its document object stay.
    <Fact>
    Public Sub ToeRidgeCancelledDepthKeepsTheInsertBody()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = False}
                OpenedPanel()
                Try
                    Dim body As Brep = Brep.CreateFromBox(New BoundingBox(0, 0, 0, 100, 40, 5))
                    p.InsertActive = New Insert With {.InsertTop = Brep.CreateFromBox(New BoundingBox(0, 0, 0, 100, 40, 5)), .InsertBody = body}
                    p.LastActive = New Last With {.CHp = NurbsCurve.CreateFromLine(New Line(New Point3d(0, 0, 5), New Point3d(100, 0, 5)))}
                    p.Settings.ViewNames = New String() {"Top"}
                    Dim id As Guid = s.Doc.Objects.AddBrep(body)
                    p.InsertActive.InsertBodyID = id
                    Assert.Equal(Result.Cancel, s.Run("CreateToeRidge", New String() {"10,0,5", "80,0,5"}))
                    Assert.Null(s.LastException)
                    Assert.NotNull(s.Doc.Objects.Find(id))
                    Assert.Equal(id, p.InsertActive.InsertBodyID)
                    Assert.Same(body, p.InsertActive.InsertBody)
                Finally
                    p.Settings.ViewNames = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The thong hole reads its centre and two radii, extrudes and caps the ellipse and cuts it
    ' from the insert's body. The stand-in's difference gives no result, so the command ends
    ' with Failure before the insert's body, its id or its document object change.
    <Fact>
    Public Sub ThongHoleKeepsTheInsertBodyWhenTheCutGivesNothing()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = False}
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim body As Brep = Brep.CreateFromBox(New BoundingBox(0, 0, 0, 100, 40, 5))
                    p.InsertActive = New Insert With {.InsertBody = body}
                    p.LastActive = New Last With {.MorphCreditUsed = True}
                    p.ForefootActive = New Foot With {.Length = 250}
                    p.Settings.ViewNames = New String() {"Top"}
                    p.IsInitialized = True
                    Dim id As Guid = s.Doc.Objects.AddBrep(body)
                    p.InsertActive.InsertBodyID = id
                    p.IsSuspended = True
                    Rhino.ApplicationSettings.ModelAidSettings.OsnapModes = Rhino.ApplicationSettings.OsnapModes.Near
                    s.Doc.Views.Find("Top", False).Maximized = True
                    Assert.Equal(Result.Failure, s.Run("CreateThongHole", New String() {"50,20,5", "4", "3"}))
                    Assert.False(p.IsSuspended)
                    Assert.False(panel.Parent.Enabled)
                    Assert.Equal(Rhino.ApplicationSettings.OsnapModes.None, Rhino.ApplicationSettings.ModelAidSettings.OsnapModes)
                    Assert.False(s.Doc.Views.Find("Top", False).Maximized)
                    Assert.Equal(0, Rhino.Input.InputScript.Count)
                    Assert.Null(s.LastException)
                    Assert.NotNull(s.Doc.Objects.Find(id))
                    Assert.False(p.IsInitialized)
                    Assert.Equal(id, p.InsertActive.InsertBodyID)
                    Assert.Same(body, p.InsertActive.InsertBody)
                    Assert.Same(s.Doc, p.Doc)
                    Assert.False(s.Doc.Views.RedrawEnabled)
                Finally
                    p.Settings.ViewNames = Nothing
                    s.Doc.Views.RedrawEnabled = True
                    s.Doc.Views.Find("Top", False).Maximized = False
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' With the licence type of the table's entry ("") and no morph credit used on the last, the
    ' thong hole stops at once with Success: no answer is read and the plug-in stays suspended.
    <Fact>
    Public Sub ThongHoleWithoutTheMorphCreditStopsBeforeAnyPrompt()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = False}
                p.LicenceType = Nothing
                p.LastActive = New Last With {.MorphCreditUsed = False}
                p.IsSuspended = True
                Assert.Equal(Result.Success, s.Run("CreateThongHole", New String() {"50,20,5", "4", "3"}))
                Assert.Null(s.LastException)
                Assert.Equal(3, Rhino.Input.InputScript.Count)
                Assert.True(p.IsSuspended)
                p.IsSuspended = False
            End Sub)
    End Sub

    ' Flattening the insert first looks for the insert's body or top among the document's objects.
    ' The hidden tables give 0 for the found flag too, so even with the body there the test fails:
    ' the command tells so, after resuming the plug-in and switching the panel by the table, and
    ' before it takes the document or adds its helper lines.
    <Fact>
    Public Sub FlattenInsertStopsAtItsDocumentTestBeforeAddingAnything()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = False}
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim body As Brep = Brep.CreateFromBox(New BoundingBox(0, 0, 0, 100, 40, 5))
                    p.InsertActive = New Insert With {.InsertBody = body, .CLbcxz = NurbsCurve.CreateFromLine(New Line(New Point3d(0, 20, 5), New Point3d(100, 20, 5)))}
                    p.LastActive = New Last()
                    p.InsertActive.InsertBodyID = s.Doc.Objects.AddBrep(body)
                    p.Doc = Nothing
                    p.IsSuspended = True
                    panel.Parent.Enabled = True
                    Dim count As Integer = s.Doc.Objects.Count
                    s.Doc.Modified = False
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("FlattenInsert", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Null(s.LastException)
                    Assert.Equal(count, s.Doc.Objects.Count)
                    Assert.False(s.Doc.Modified)
                    Assert.Null(p.Doc)
                    Assert.False(p.IsSuspended)
                    Assert.False(panel.Parent.Enabled)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
End Class
