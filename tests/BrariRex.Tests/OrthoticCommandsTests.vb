Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' The orthotic, insole, sandal and flattening commands: the work each does behind its licence
' check, run through the host session.
<Collection("UI")>
Public Class OrthoticCommandsTests

    ' The plug-in with an active last, insert and bottom, and the document settings; editing or not.
    Private Shared Function Ready(editing As Boolean) As BrariRexPlugIn
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings = New DocumentSettings() With {.CurrentlyEditing = editing}
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.BottomActive = New Bottom()
        Return p
    End Function

    Private Shared Function Box(x As Double, y As Double, z As Double) As Brep
        Return Brep.CreateFromBox(New BoundingBox(New Point3d(0, 0, 0), New Point3d(x, y, z)))
    End Function

    ' CreateInsole resumes the plug-in and meshes the insert's solid foot for its top; the
    ' stand-in meshes nothing, so the command ends there with nothing added.
    <Fact>
    Public Sub CreateInsoleResumesThePlugInAndMeshesTheSolidFoot()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                p.InsertActive.SolidFoot = Box(250, 90, 60)
                Dim panel As BrariRexPanel = ShownWindows.OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    Assert.Equal(Result.Failure, s.Run("CreateInsole", New String() {}))
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' While a design is being edited CreateInsole tells so and fails, with nothing added.
    <Fact>
    Public Sub CreateInsoleWhileEditingTellsSoAndFails()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Ready(True)
                ShownWindows.OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() r = s.Run("CreateInsole", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' BuildSandal resumes the plug-in and enables the panel, then meshes the insert's top for the
    ' sandal's patch; the stand-in meshes nothing, so the command ends there with nothing added.
    <Fact>
    Public Sub BuildSandalResumesThePlugInAndMeshesTheInsertTop()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                p.InsertActive.InsertTop = Box(250, 90, 5)
                Dim panel As BrariRexPanel = ShownWindows.OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    Assert.Equal(Result.Failure, s.Run("BuildSandal", New String() {}))
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' AdjustOrthoticFeature: the orthotic types are hidden-table texts (""), so the first, the
    ' feature's size and place, is taken. An option pick writes every shown value back (the
    ' visibility toggled on, the width as entered, the others as they were); Enter ends the loop.
    <Fact>
    Public Sub AdjustOrthoticFeatureWritesTheFeaturesValuesOnAnOptionPick()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                p.InsertActive.IncludeInsert = True
                p.LastActive.MakeSubD = True
                p.InsertActive.InsertLength = 181.4
                ShownWindows.OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("AdjustOrthoticFeature", New String() {"", "#1", "#2=40", ""}))
                    Assert.True(p.InsertActive.InsertVisible)
                    Assert.Equal(40.0, p.InsertActive.InsertWidth)
                    Assert.Equal(181.4, p.InsertActive.InsertLength)
                    Assert.Equal(0, Rhino.Input.InputScript.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' An insert that is not included, or a last without SubD, gets its message and no prompt;
    ' the command still reports success.
    <Fact>
    Public Sub AdjustOrthoticFeatureNeedsAnIncludedInsertAndASubDLast()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                ShownWindows.OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() r = s.Run("AdjustOrthoticFeature", New String() {""}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    p.InsertActive.IncludeInsert = True
                    shown = ShownWindows.Closing(Sub() r = s.Run("AdjustOrthoticFeature", New String() {""}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    Assert.Equal(1, Rhino.Input.InputScript.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' AdjustOrthoticArchHeightAndLength: an insert that is not included gets its message before any
    ' prompt; in the shape mode (the answer no), a last without SubD gets its own. Both succeed.
    <Fact>
    Public Sub AdjustOrthoticArchHeightAndLengthNeedsAnIncludedInsertAndInShapeModeASubDLast()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                ShownWindows.OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() r = s.Run("AdjustOrthoticArchHeightAndLength", New String() {"no"}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    Assert.Equal(1, Rhino.Input.InputScript.Count)
                    p.InsertActive.IncludeInsert = True
                    shown = ShownWindows.Closing(Sub() r = s.Run("AdjustOrthoticArchHeightAndLength", New String() {"no", "0"}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    Assert.Equal(1, Rhino.Input.InputScript.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' In the dimension mode the height, arch and option prompts are answered and every value is
    ' rescaled. The factors divide by a hidden-table number (zero here), so the insert's height and
    ' segment lengths become NaN: the writes happen, with no guard.
    <Fact>
    Public Sub AdjustOrthoticArchHeightAndLengthRescalesTheHeightAndSegments()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                p.InsertActive.IncludeInsert = True
                p.InsertActive.InsertHeight = 20
                p.InsertActive.Segment3LengthA = 40
                ShownWindows.OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("AdjustOrthoticArchHeightAndLength", New String() {"yes", "0", "0", "", ""}))
                    Assert.Equal(0, Rhino.Input.InputScript.Count)
                    Assert.True(Double.IsNaN(p.InsertActive.InsertHeight))
                    Assert.True(Double.IsNaN(p.InsertActive.Segment3LengthA))
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' FlattenSole: in the mode the hidden table names (empty, as the unset mode reads), a last
    ' without geometry ends the command at once, with nothing flattened.
    <Fact>
    Public Sub FlattenSoleEndsAtOnceForALastWithoutGeometry()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                p.BottomActive.SoleBottom = Box(250, 90, 10)
                p.IsSuspended = True
                Assert.Equal(Result.Success, s.Run("FlattenSole", New String() {}))
                Assert.True(p.IsSuspended)
                Assert.Equal(0, s.Doc.Objects.Count)
            End Sub)
    End Sub

    ' With a last, the bottom's sole is added, taken back as the newest object, and projected onto
    ' the world XY plane; only the flat sole stays. While editing, a message stops it first.
    <Fact>
    Public Sub FlattenSoleProjectsTheSoleOntoTheGround()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(True)
                p.LastActive.BL = Box(260, 100, 120)
                p.BottomActive.SoleBottom = Box(250, 90, 10)
                Dim panel As BrariRexPanel = ShownWindows.OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    Dim r As Result
                    Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() r = s.Run("FlattenSole", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.Equal(0, s.Doc.Objects.Count)
                    p.CurrentDocumentSettings.CurrentlyEditing = False
                    Assert.Equal(Result.Success, s.Run("FlattenSole", New String() {}))
                    Dim sole As RhinoObject = Assert.Single(s.Doc.Objects)
                    Dim box As BoundingBox = sole.Geometry.GetBoundingBox(True)
                    Assert.Equal(0.0, box.Min.Z, 6)
                    Assert.Equal(0.0, box.Max.Z, 6)
                    Assert.Equal(250.0, box.Max.X, 6)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' FlattenBottomSides adds the bottom's side and remeshes it; the stand-in remeshes nothing and
    ' runs no offset script, so the side is the newest object, taken as the script's result and
    ' deleted, and no mesh is there to take the outlines from.
    <Fact>
    Public Sub FlattenBottomSidesAddsTheSideAndRemeshesIt()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                p.BottomActive.BottomSideWall = Box(250, 90, 30)
                ShownWindows.OpenedPanel()
                Try
                    Assert.Equal(Result.Failure, s.Run("FlattenBottomSides", New String() {}))
                    Assert.IsType(Of NullReferenceException)(s.LastException)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' GazeAtLast hides the bottom's and the last's objects and the meshes, turns the camera to the
    ' three answered directions, and, answered no to the views, ends there.
    <Fact>
    Public Sub GazeAtLastTurnsTheCameraAndHidesThePieces()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                Dim bottomId As Guid = s.Doc.Objects.AddBrep(Box(250, 90, 10))
                Dim meshId As Guid = s.Doc.Objects.AddMesh(New Mesh())
                Dim otherId As Guid = s.Doc.Objects.AddBrep(Box(5, 5, 5))
                p.BottomActive.CSBID = bottomId
                ShownWindows.OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("GazeAtLast", New String() {"1", "2", "3", "no"}))
                    Assert.Equal(0, Rhino.Input.InputScript.Count)
                    Dim vp As Rhino.Display.RhinoViewport = s.Doc.Views.ActiveView.ActiveViewport
                    Dim direction As Vector3d = vp.CameraTarget - vp.CameraLocation
                    direction.Unitize()
                    Dim expected As New Vector3d(1, 2, 3)
                    expected.Unitize()
                    Assert.True((direction - expected).Length < 0.000001)
                    Assert.False(s.Doc.Objects.FindId(bottomId).Visible)
                    Assert.False(s.Doc.Objects.FindId(meshId).Visible)
                    Assert.True(s.Doc.Objects.FindId(otherId).Visible)
                    Assert.Equal(3, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' MakeOrthotic: with the licence type the hidden table names (empty, as the unset type reads)
    ' and no morph credit used on the last, the command ends at once, leaving the plug-in as it was.
    <Fact>
    Public Sub MakeOrthoticEndsAtOnceWithoutAUsedMorphCredit()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                p.LicenceType = Nothing
                p.IsSuspended = True
                Assert.Equal(Result.Success, s.Run("MakeOrthotic", New String() {}))
                Assert.True(p.IsSuspended)
                Assert.Equal(0, s.Doc.Objects.Count)
            End Sub)
    End Sub

    ' An insert without a scan, or without a side on a last without SubD, gets its message and
    ' nothing is built; both paths report success.
    <Fact>
    Public Sub MakeOrthoticNeedsAScanAndASideOrSubD()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                p.LastActive.MorphCreditUsed = True
                p.ForefootActive = New Foot()
                ShownWindows.OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() r = s.Run("MakeOrthotic", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    s.Doc.Objects.AddMesh(New Mesh())
                    Assert.Throws(Of NullReferenceException)(Sub() p.ForefootActive.ImportScanFile(s.Doc, "scan.stl"))
                    shown = ShownWindows.Closing(Sub() r = s.Run("MakeOrthotic", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    Assert.Equal(1, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' TwistOrthotic: while editing, a message stops it before any prompt. Otherwise it asks the
    ' width, length, hallux cut angle and mid height, then joins the last's four layers (hallux,
    ' arch, top, heel) for the trims; the stand-in joins nothing, so it ends there, nothing added.
    <Fact>
    Public Sub TwistOrthoticAsksItsFourValuesAndJoinsTheLastsLayers()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(True)
                p.LastActive.BLH = Box(60, 90, 20)
                p.LastActive.BLI = Box(120, 90, 20)
                p.LastActive.BLT = Box(250, 90, 5)
                p.LastActive.BLCW = Box(70, 90, 40)
                ShownWindows.OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() r = s.Run("TwistOrthotic", New String() {"5"}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(ShownWindows.MessageBoxes(shown))
                    Assert.Equal(1, Rhino.Input.InputScript.Count)
                    p.CurrentDocumentSettings.CurrentlyEditing = False
                    Assert.Equal(Result.Failure, s.Run("TwistOrthotic", New String() {"5", "40", "10", "12"}))
                    Assert.IsType(Of NullReferenceException)(s.LastException)
                    Assert.Equal(0, Rhino.Input.InputScript.Count)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' TwistOrthotic's trim: a curve with no piece near enough comes back as Nothing from the first
    ' twist, and the second twist passes that Nothing on.
    <Fact>
    Public Sub TwistOrthoticsSecondTwistPassesOnACurveTheFirstLeftAsNothing()
        BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(False)
                p.ForefootActive = New Foot()
                Dim first As Curve = TwistOrthotic.Instance.MorphExtendTrimCurve(New Morphs.TwistSpaceMorph(), New LineCurve(New Point3d(-10, 45, 10), New Point3d(70, 45, 10)), Box(60, 90, 20))
                Assert.Null(first)
                Assert.Null(TwistOrthotic.Instance.MorphExtendTrimCurve(New Morphs.TwistSpaceMorph(), first, Box(60, 90, 20)))
            End Sub)
    End Sub
End Class
