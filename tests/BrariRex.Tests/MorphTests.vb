Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.UI

' The morph (Morph, NewMorph, NewMorphScriptable, MorphForm, MorphFFD), the depth and
' bottom commands beside it and the placement commands (Commands.FormAndDepthCommands), run by the host behind the
' licence check: what each does after it.
<Collection("UI")>
Public Class MorphTests

    Private Shared Function Named(name As String) As ObjectAttributes
        Return New ObjectAttributes() With {.Name = name}
    End Function

    ' Runs a command behind the licence check with the panel open, closing each window it shows.
    Private Shared Function RunShowing(s As HostSession, name As String, ByRef r As Result, ParamArray answers As String()) As List(Of ShownWindows.Shown)
        Dim result As Result
        Dim panel As BrariRexPanel = ShownWindows.OpenedPanel()
        Try
            Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() BehindTheLicence.Run(Sub() result = s.Run(name, answers)))
            r = result
            Return shown
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Function

    ' A flat source line and the target line 5 above it, both named as one last curve; a cube mesh
    ' on the layer the last names to morph.
    Private Shared Function MeshOnTheMorphLayer(s As HostSession) As Guid
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0)), Named("CLt"))
        s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 5), New Point3d(10, 0, 5)), Named("CLt"))
        p.LastActive.AdditionalLayerToMorph = "morph"
        Dim layer As Integer = s.Doc.Layers.Add("morph", System.Drawing.Color.Black)
        Dim cube As New Mesh()
        For Each v As Point3d In New BoundingBox(New Point3d(0, -5, 0), New Point3d(10, 5, 10)).GetCorners()
            cube.Vertices.Add(v)
        Next
        cube.Faces.AddFace(0, 1, 2, 3)
        cube.Faces.AddFace(4, 5, 6, 7)
        Return s.Doc.Objects.AddMesh(cube, New ObjectAttributes() With {.LayerIndex = layer})
    End Function

    ' The bottom's parameterization is the type by number and its constraint the include flag, as
    ' the twin ChangeComponentParameterization sets them; an Integer read back rounds, so 0.6 is 1.
    <Fact>
    Public Sub AdjustBottomComponentParameterizationStoresTheTypeThenTheConstraint()
        Dim s As HostSession = CommandsATests.Setup()
        Dim bottom As Bottom = BrariRexPlugIn.Instance.BottomActive
        bottom.BottomTypeByNumber = 5
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "AdjustBottomComponentParameterization", "0.6", "True"))
        Assert.Equal(1.0, bottom.BottomTypeByNumber)
        Assert.True(bottom.IncludeBottom)
        Assert.False(BrariRexPlugIn.Instance.IsSuspended)
        Assert.True(CommandsATests.PanelEnabled)
        Assert.Empty(CommandsATests.Shown)
    End Sub

    ' Any other value shows a message and keeps the type; a running operation stops the command
    ' before its prompt; another edition returns at once, leaving the plug-in suspended.
    <Fact>
    Public Sub AdjustBottomComponentParameterizationRefusesOtherValuesAndStops()
        Dim s As HostSession = CommandsATests.Setup()
        Dim bottom As Bottom = BrariRexPlugIn.Instance.BottomActive
        bottom.BottomTypeByNumber = 5
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "AdjustBottomComponentParameterization", "2", "True"))
        Assert.Single(CommandsATests.Shown)
        Assert.Equal(1, InputScript.Count)
        Assert.Equal(5.0, bottom.BottomTypeByNumber)
        Assert.False(bottom.IncludeBottom)

        BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing = True
        Assert.Equal(Result.Failure, CommandsATests.RunBehind(s, "AdjustBottomComponentParameterization", "1", "True"))
        Assert.Single(CommandsATests.Shown)
        Assert.Equal(2, InputScript.Count)

        BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing = False
        BrariRexPlugIn.Instance.LicenceType = "Pro"
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "AdjustBottomComponentParameterization", "1", "True"))
        Assert.Equal(2, InputScript.Count)
        Assert.True(BrariRexPlugIn.Instance.IsSuspended)
        Assert.Equal(5.0, bottom.BottomTypeByNumber)
    End Sub

    ' The depths are asked at the heel, mid and toe of an included insert; an insert not included
    ' gets a message and no prompt.
    <Fact>
    Public Sub AdjustFootbedDepthAsksTheRearMidAndFrontDepths()
        Dim s As HostSession = CommandsATests.Setup()
        Dim insert As Insert = BrariRexPlugIn.Instance.InsertActive
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "AdjustFootbedDepth", "3", "4", "5"))
        Assert.Single(CommandsATests.Shown)
        Assert.Equal(3, InputScript.Count)
        Assert.Equal({0.0, 0.0, 0.0}, {insert.InsertDepthAtHeel, insert.InsertDepth, insert.InsertDepthAtToe})

        insert.IncludeInsert = True
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "AdjustFootbedDepth", "3", "4", "5"))
        Assert.Empty(CommandsATests.Shown)
        Assert.Equal({3.0, 4.0, 5.0}, {insert.InsertDepthAtHeel, insert.InsertDepth, insert.InsertDepthAtToe})
        Assert.False(BrariRexPlugIn.Instance.IsSuspended)
    End Sub

    ' Morph pairs the curves of one name (the first is the source), steers the cage from the
    ' source's division points to the target's, and moves the mesh on the last's morph layer up
    ' toward the target; the source curve is replaced and both come back under their pair names.
    <Fact>
    Public Sub MorphMovesTheMeshOnTheMorphLayerTowardTheTarget()
        Dim s As HostSession = CommandsATests.Setup()
        Dim settings As DocumentSettings = BrariRexPlugIn.Instance.CurrentDocumentSettings
        settings.P2PCagePointsX = 1 : settings.P2PCagePointsY = 1 : settings.P2PCagePointsZ = 1
        settings.P2PItterations = 1
        Dim meshId As Guid = MeshOnTheMorphLayer(s)
        Dim r As Result
        RunShowing(s, "Morph", r)
        Assert.Equal(Result.Success, r)
        Dim morphed As Mesh = DirectCast(s.Doc.Objects.FindId(meshId).Geometry, Mesh)
        Assert.True(Enumerable.Range(0, morphed.Vertices.Count).All(Function(i) morphed.Vertices(i).Z > New BoundingBox(New Point3d(0, -5, 0), New Point3d(10, 5, 10)).GetCorners()(i).Z))
        Assert.Equal({"CLt", "CLtGeoType", "CLtPair"}, s.Doc.Objects.Where(Function(o) TypeOf o.Geometry Is Curve).Select(Function(o) o.Attributes.Name).OrderBy(Function(n) n).ToArray())
        Assert.Equal(10, Morph.Instance.SourcePoints.Count)
        Assert.True(Morph.Instance.TargetPoints.All(Function(pt) pt.Z = 5))
    End Sub

    ' Without a pair of curves there is nothing to steer the cage: nothing changes.
    <Fact>
    Public Sub MorphWithoutACurvePairDoesNothing()
        Dim s As HostSession = CommandsATests.Setup()
        s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0)), Named("CLt"))
        Dim r As Result
        RunShowing(s, "Morph", r)
        Assert.Equal(Result.Nothing, r)
        Assert.Equal("CLt", s.Doc.Objects.Single().Attributes.Name)
    End Sub

    ' NewMorph takes this document and creates the morph form before it writes the morph defaults;
    ' the form's OK button font size is a hidden-table entry, and while every entry reads zero the
    ' form cannot be made (a font of size 0 is refused), so the run ends there, the settings as
    ' they were.
    <Fact>
    Public Sub NewMorphTakesTheDocumentThenMakesTheMorphForm()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.IsInitialized = True
        p.LicenceType = "Pro"
        p.Doc = Nothing
        Dim r As Result
        Dim shown As List(Of ShownWindows.Shown) = RunShowing(s, "NewMorph", r)
        Assert.Equal(Result.Failure, r)
        Assert.IsType(Of ArgumentException)(s.LastException)
        Assert.Contains("MorphForm.InitializeComponent", s.LastException.StackTrace)
        Assert.Empty(shown)
        Assert.Same(s.Doc, p.Doc)
        Assert.False(p.IsSuspended)
        Assert.Equal(0, p.CurrentDocumentSettings.P2PItterations)
    End Sub

    ' Only one morph at a time: while one is open NewMorph says so and writes nothing; with the
    ' edition the hidden text names (here none) it tells of the outdated files and stops too.
    <Fact>
    Public Sub NewMorphRefusesWhileAMorphIsOpenOrForTheOutdatedEdition()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.IsInitialized = True
        p.LicenceType = "Pro"
        p.CurrentDocumentSettings.CurrentlyEditing = True
        Dim r As Result
        Dim shown As List(Of ShownWindows.Shown) = RunShowing(s, "NewMorph", r)
        Assert.Equal(Result.Failure, r)
        Assert.Single(ShownWindows.MessageBoxes(shown))
        Assert.Equal(0, p.CurrentDocumentSettings.P2PItterations)

        p.LicenceType = Nothing
        p.CurrentDocumentSettings.CurrentlyEditing = False
        shown = RunShowing(s, "NewMorph", r)
        Assert.Equal(Result.Success, r)
        Assert.Contains(shown.Single().Texts, Function(t) t IsNot Nothing AndAlso t.Contains("updated files"))
        Assert.Equal(0, p.CurrentDocumentSettings.P2PItterations)
    End Sub

    ' NewMorphScriptable resets the block, takes the options, keeps one of the two morph targets
    ' on, stores the file to morph to and starts the morph (the morph flag is on).
    <Fact>
    Public Sub NewMorphScriptableTakesTheOptionsThenStartsTheMorph()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.IsInitialized = True
        p.LastActive.MorphCreditUsed = True
        p.CurrentDocumentSettings.P2PItterations = 9
        Dim r As Result
        RunShowing(s, "NewMorphScriptable", r, "#2=7", "#18=false", "", "target.3dm")
        Assert.Equal(Result.Success, r)
        Dim settings As DocumentSettings = p.CurrentDocumentSettings
        Assert.Equal({0, 7}, {settings.P2PItterations, settings.M2MItterations})
        Assert.True(settings.MorphLast)
        Assert.False(settings.MorphComponent)
        Assert.Equal("target.3dm", settings.DataToMorph)
        Assert.True(p.IsLocked)
        p.IsLocked = False
    End Sub

    ' Cancelling NewMorphScriptable's option prompt ends the command there: it reports Cancel and
    ' starts no morph (the morph flag stays off).
    <Fact>
    Public Sub NewMorphScriptableCancelledAtItsOptionsStartsNoMorph()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.IsInitialized = True
        p.LastActive.MorphCreditUsed = True
        p.IsLocked = False
        Dim r As Result
        RunShowing(s, "NewMorphScriptable", r)
        Assert.Equal(Result.Cancel, r)
        Assert.False(p.IsLocked)
        p.IsLocked = False
    End Sub

    ' A selected object blocks the morph before anything is touched.
    <Fact>
    Public Sub PrepareToMorphStopsAtASelectedObject()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim id As Guid = s.Doc.Objects.AddPoint(New Point3d(1, 2, 3))
        s.Doc.Objects.Select(id)
        Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() BehindTheLicence.Run(Sub() MorphForm.PrepareToMorph(False)))
        Assert.Single(ShownWindows.MessageBoxes(shown))
        Assert.False(p.IsLocked)
    End Sub

    ' The geometry captured before the morph flag is set comes back as copies, the source side is
    ' stored; an unused morph credit must then be taken, and without a key none can be, so the
    ' morph does not run and the credit stays unused.
    <Fact>
    Public Sub PrepareToMorphPutsBackCopiesOfTheGeometryAndNeedsACredit()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim body As Brep = Brep.CreateFromBox(New BoundingBox(New Point3d(0, 0, 0), New Point3d(1, 1, 1)))
        p.LastActive.BL = body
        p.BottomActive.BodyMain = body
        p.LastActive.IsLeft = True
        s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0)), Named("CLt"))
        s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 5), New Point3d(10, 0, 5)), Named("CLt"))
        ShownWindows.Closing(Sub() BehindTheLicence.Run(Sub() MorphForm.PrepareToMorph(False)))
        Assert.NotSame(body, p.LastActive.BL)
        Assert.NotSame(body, p.BottomActive.BodyMain)
        Assert.Equal(body.GetBoundingBox(True).Max, p.LastActive.BL.GetBoundingBox(True).Max)
        Assert.True(p.CurrentDocumentSettings.MorphSourceIsLeft)
        Assert.True(p.IsLocked)
        Assert.False(p.LastActive.MorphCreditUsed)
        Assert.True(s.Doc.Objects.All(Function(o) o.Attributes.Name = "CLt"))
        p.IsLocked = False
    End Sub

    ' With the credit used, the pair of curves is morphed (the Morph command runs and pairs them);
    ' more than two objects of a name stop the morph with a message.
    <Fact>
    Public Sub PrepareToMorphRunsTheMorphUnlessANameIsHeldMoreThanTwice()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive.MorphCreditUsed = True
        s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0)), Named("CLt"))
        s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 5), New Point3d(10, 0, 5)), Named("CLt"))
        Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() BehindTheLicence.Run(Sub() MorphForm.PrepareToMorph(False)))
        Assert.Empty(ShownWindows.MessageBoxes(shown))
        Assert.Equal({"CLt", "CLtGeoType", "CLtPair"}, s.Doc.Objects.Select(Function(o) o.Attributes.Name).OrderBy(Function(n) n).ToArray())

        s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 9), New Point3d(10, 0, 9)), Named("CLt"))
        shown = ShownWindows.Closing(Sub() BehindTheLicence.Run(Sub() MorphForm.PrepareToMorph(False)))
        Assert.Single(ShownWindows.MessageBoxes(shown))
        Assert.Equal(4, s.Doc.Objects.Count)
        p.IsLocked = False
    End Sub

    ' MorphFFD ends the suspension and enables the panel, then a design being edited stops it with
    ' its message; otherwise it takes the document and the view, remeshes the last's body (only the
    ' CAD system does; the stand-in gives no mesh) and pairs its landmark curves by name: with no
    ' pair in the document the run ends reading the first target's ends.
    <Fact>
    Public Sub MorphFFDStopsWhileEditingElseRemeshesTheLastsBody()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.Doc = Nothing
        p.CurrentDocumentSettings.CurrentlyEditing = True
        Assert.Equal(Result.Failure, CommandsATests.RunBehind(s, "MorphFFD"))
        Assert.Single(CommandsATests.Shown)
        Assert.False(p.IsSuspended)
        Assert.True(CommandsATests.PanelEnabled)
        Assert.Null(p.Doc)

        p.CurrentDocumentSettings.CurrentlyEditing = False
        p.LastActive.BL = Brep.CreateFromBox(New BoundingBox(New Point3d(0, 0, 0), New Point3d(1, 1, 1)))
        p.IsInitialized = True
        Assert.Equal(Result.Failure, CommandsATests.RunBehind(s, "MorphFFD"))
        Assert.Empty(CommandsATests.Shown)
        Assert.Same(s.Doc, p.Doc)
        Assert.False(p.IsInitialized)
        Assert.IsType(Of NullReferenceException)(s.LastException)
    End Sub

    ' The placement commands start from the licensed state, else they cancel; they then read the
    ' panel (with none open the run ends there); only the plug-in's own display modes go on (the
    ' host's own, as here, end the run: OpenMorphForm asks for the render mode).
    <Theory>
    <InlineData("OpenFlattenForm", Result.Success, 0)>
    <InlineData("OpenMorphForm", Result.Cancel, 1)>
    <InlineData("AdjustInsertDepth", Result.Success, 0)>
    <InlineData("AdjustLastDepthForInserts", Result.Success, 0)>
    Public Sub PlacementCommandsNeedTheLicenceThePanelAndTheirDisplayMode(name As String, inShadedMode As Result, messages As Integer)
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Assert.Equal(Result.Cancel, s.Run(name, New String() {}))
        Dim r As Result
        Dim shown As List(Of ShownWindows.Shown) = ShownWindows.Closing(Sub() BehindTheLicence.Run(Sub() r = s.Run(name, New String() {})))
        Assert.Equal(Result.Failure, r)
        Assert.IsType(Of NullReferenceException)(s.LastException)
        Assert.Empty(shown)
        s.Doc.Views.ActiveView.ActiveViewport.DisplayMode = Rhino.Display.DisplayModeDescription.FindByName("Shaded")
        shown = RunShowing(s, name, r)
        Assert.Equal(inShadedMode, r)
        Assert.Equal(messages, ShownWindows.MessageBoxes(shown).Count)
        Assert.Equal(0, s.Doc.Objects.Count)
    End Sub

End Class
