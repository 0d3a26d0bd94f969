Imports System.Windows.Forms
Imports Rhino
Imports Rhino.Display
Imports Rhino.DocObjects
Imports Rhino.DocObjects.Tables
Imports Rhino.Input.Custom

Namespace BrariRex

''' <summary>
''' The steps the foot-import and parameter-import commands (ImportFoot, ImportParameters) call by
''' name: the plug-in and its licence check, the opening state calls every command makes, the file
''' dialog and the two import families, and the panel and measurement-window fields.
''' </summary>
Friend Module ImportFootSteps
    ' The plug-in, its licence check and the message a failed check shows.
    Friend Function LoadLast() As BrariRexPlugIn
        Return BrariRexPlugIn.Instance
    End Function
    Friend Function IsLastInitialized(p As BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Sub RegenerateLast(p As BrariRexPlugIn)
        p.Preview()
    End Sub

    ' The opening state calls: the plug-in leaves suspension and the panel's window is enabled.
    Friend Sub RestoreLast(p As BrariRexPlugIn, suspended As Boolean)
        p.IsSuspended = suspended
    End Sub
    Friend Function GetInterfaceSettings(panel As Control) As Control
        Return panel.Parent
    End Function
    Friend Sub UserInterfaceInitializer(window As Control, enabled As Boolean)
        window.Enabled = enabled
    End Sub

    ' The document settings, and the edit in progress that stops an import.
    Friend Function GetLast(p As BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Function LastLeftorRight(settings As DocumentSettings) As Boolean
        Return settings.CurrentlyEditing
    End Function

    ' The document's units and tolerance, checked against the expected ones.
    Friend Function currUnitSystem(doc As RhinoDoc) As UnitSystem
        Return doc.ModelUnitSystem
    End Function
    Friend Function currUnitSystemScript(doc As RhinoDoc) As UnitSystem
        Return doc.PageUnitSystem
    End Function
    Friend Function UnitDecimalCheck(doc As RhinoDoc) As Double
        Return doc.ModelAbsoluteTolerance
    End Function

    ' The plug-in is reset, attached to the document and its view made active.
    Friend Sub FootInitializer(p As BrariRexPlugIn)
        p.PopulateClasses()
    End Sub
    Friend Sub SetFoot(p As BrariRexPlugIn, doc As RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Sub PathInitializer(p As BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Function LoadPath(p As BrariRexPlugIn) As RhinoView
        Return p.PerspectiveView
    End Function
    Friend Sub SetPathLast(views As ViewTable, view As RhinoView)
        views.ActiveView = view
    End Sub
    Friend Sub SetPathlastCheck(p As BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub

    ' The selection checks that stop an import.
    Friend Function CheckDeselectPoints(doc As RhinoDoc) As Boolean
        Return BrepOperations.HasPreviewableSelection(doc)
    End Function
    Friend Function IsSolnetiaSelected(doc As RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedSupportedObjects(doc)
    End Function

    ' A model without a foot starts from the prototype foot.
    Friend Function GetViewSource() As Foot
        Return BrariRexPlugIn.Instance.ForefootPrototype
    End Function
    Friend Sub InitiatePath(p As BrariRexPlugIn, foot As Foot)
        p.ForefootActive = foot
    End Sub
    Friend Function GetFoot(p As BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function

    ' The file dialog.
    Friend Function ReturnOFDObject() As OpenFileDialog
        Return New OpenFileDialog()
    End Function
    Friend Function ShowFileDialog(dialog As OpenFileDialog) As DialogResult
        Return dialog.ShowDialog()
    End Function
    Friend Function GetFileName(dialog As OpenFileDialog) As String
        Return dialog.FileName
    End Function
    ''' <summary>Whether the file name ends with the extension, in any letter case.</summary>
    Friend Function PathFileMatch(fileName As String, extension As String) As Boolean
        Return fileName.EndsWith(extension, StringComparison.OrdinalIgnoreCase)
    End Function

    ' The inside-foot last is on while a foot is in the model.
    Friend Function GetInsideFootMode() As Boolean
        Return BrariRexPlugIn.Instance.ForefootActive IsNot Nothing
    End Function
    Friend Sub SetInsideFoot_Last(settings As DocumentSettings, value As Boolean)
        settings.InsideFootLast = value
    End Sub

    ' The points file the import reads, the spats and ball choices stored with it.
    Friend Function GetPointsPath(settings As DocumentSettings) As FootPointsFile
        Return settings.PointsFile
    End Function
    Friend Sub SetFootPointsPathFile(file As FootPointsFile, path As String)
        file.Path = path
    End Sub
    Friend Function GetLoadedFootPointsPathFile(settings As DocumentSettings) As String
        Return settings.PointsFile.Path
    End Function
    Friend Sub SetSpats(settings As DocumentSettings, spats As String)
        settings.Spats = spats
    End Sub
    Friend Function GetBallOption(settings As DocumentSettings) As Boolean
        Return settings.BallOption
    End Function
    Friend Sub SetBallOption(settings As DocumentSettings, value As Boolean)
        settings.BallOption = value
    End Sub

    ' The import's option prompt.
    Friend Sub ImportFootDialogBox(prompt As GetOption, text As String)
        prompt.SetCommandPrompt(text)
    End Sub
    Friend Function AddFootOptionToggle(prompt As GetOption, englishName As String, toggle As OptionToggle) As Integer
        Return prompt.AddOptionToggle(englishName, toggle)
    End Function
    Friend Function Acquire(prompt As GetOption) As Rhino.Input.GetResult
        Return prompt.Get()
    End Function
    Friend Function GetToggleValue(toggle As OptionToggle) As Boolean
        Return toggle.CurrentValue
    End Function

    ' The two import families: foot images and points files (2D), and scans (3D).
    Friend Function MatchConverterBall(foot As Foot, doc As RhinoDoc, fileName As String) As Boolean
        Return foot.ImportFile(doc, fileName)
    End Function
    Friend Function MatchConvertibleFoot(foot As Foot, doc As RhinoDoc, alignFoot As Boolean, replaceFoot As Boolean) As Boolean
        Return foot.LoadIntoDocument(doc, alignFoot, replaceFoot)
    End Function
    Friend Function MatchConverter(foot As Foot, doc As RhinoDoc, fileName As String) As Boolean
        Return foot.ImportScanFile(doc, fileName)
    End Function
    Friend Function MatchConvert(foot As Foot, doc As RhinoDoc) As Boolean
        Return foot.LoadScanIntoDocument(doc)
    End Function

    ' After the import the heel is shown and the last's layers are locked and hidden.
    Friend Sub SetShowHeel_last(settings As DocumentSettings, value As Boolean)
        settings.ShowHeel = value
    End Sub
    Friend Function GetDiamondSolid_Last(settings As DocumentSettings) As Layer
        Return settings.LayerLast
    End Function
    Friend Function GetDiamondListSolid_Last(settings As DocumentSettings) As Layer
        Return settings.LayerLastSurfaces
    End Function
    Friend Function GetLeatherSolid_Last(settings As DocumentSettings) As Layer
        Return settings.LayerLastCurves
    End Function
    Friend Sub SetObjectFlag(layer As Layer, value As Boolean)
        layer.IsLocked = value
    End Sub
    Friend Sub TurnOff(layer As Layer)
        layer.IsVisible = False
        layer.CommitChanges()
    End Sub

    ' The panel's and the measurement window's fields.
    Friend Sub CorrectScriptInitializer(field As Control, text As String)
        field.Text = text
    End Sub
    Friend Function FormatValue(value As Double) As String
        Return value.ToString()
    End Function
    Friend Function RoundValue(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Function RoundWhole(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Function GetActiveView(views As ViewTable) As RhinoView
        Return views.ActiveView
    End Function
    Friend Function GetActiveViewport(view As RhinoView) As RhinoViewport
        Return view.ActiveViewport
    End Function
    Friend Function RefreshViewport(viewport As RhinoViewport) As Boolean
        Return viewport.ZoomExtents()
    End Function
    Friend Function LoadFootMeasurement() As FootMeasurementForm
        Return New FootMeasurementForm()
    End Function
    Friend Function FootTypeValue(foot As Foot) As Double
        Return foot.ArchType
    End Function
    Friend Sub SetChecked(choice As RadioButton, value As Boolean)
        choice.Checked = value
    End Sub
    Friend Function GetDialogOwner() As IWin32Window
        Return RhinoApp.MainWindow
    End Function
    Friend Sub RedrawMeasureForm(form As FootMeasurementForm, owner As IWin32Window)
        form.Show(owner)
    End Sub
    ' ImportParameters' steps (the twins of MainForm.ApplyPodSettings's parameter import and ExportLastParameters'
    ' export): the licence type it runs under, its selection check, the import mode and script, and
    ' the models whose parameters it reads and writes.
    Friend Function GetUnit(p As BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Function DetailHuntingLastGeneration(doc As RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedCurveObjects(doc)
    End Function
    Friend Sub SetRedrawEnabled(views As ViewTable, enabled As Boolean)
        views.RedrawEnabled = enabled
    End Sub
    Friend Sub SetImportMode(p As BrariRexPlugIn, importing As Boolean)
        p.ImportingParameters = importing
    End Sub
    Friend Function RunScriptCommand(script As String, echo As Boolean) As Boolean
        Return RhinoApp.RunScript(script, echo)
    End Function
    Friend Function GetImportSource(p As BrariRexPlugIn) As Foot
        Return p.ForefootPrototype
    End Function
    Friend Function GetImportedLast(p As BrariRexPlugIn) As Last
        Return p.LastPrototype
    End Function
    Friend Function GetImportedInsert(p As BrariRexPlugIn) As Insert
        Return p.InsertPrototype
    End Function
    Friend Function GetImportedBottom(p As BrariRexPlugIn) As Bottom
        Return p.BottomPrototype
    End Function
    Friend Function GetLastShape(p As BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Function GetInsert(p As BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Function GetBottom(p As BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    ' The main form's BuildState: the last's values from the foot; it reads the plug-in's foot, last
    ' and insert, which the caller passes here.
    Friend Sub PointsSearch(foot As Foot, last As Last, insert As Insert)
        MainForm.BuildState()
    End Sub
    Friend Sub PrepareImportedLast(last As Last)
        last.RecalculateValues()
    End Sub
    Friend Sub CollectDimensions(last As Last, ByRef values As Dictionary(Of String, Double))
        last.CollectLastToeStyleParameters(values)
    End Sub
    Friend Sub LookupParameters(last As Last, ByRef values As Dictionary(Of String, Double))
        last.CollectLastGeneralStyleParameters(values)
    End Sub
    Friend Sub CollectInsertParameters(insert As Insert, ByRef values As Dictionary(Of String, Double))
        insert.CollectInsertStyleParameters(values)
    End Sub
    Friend Sub FillBottomParameters(bottom As Bottom, ByRef values As Dictionary(Of String, Double))
        bottom.CollectBottomStyleParameters(values)
    End Sub
    Friend Sub RemoveLastEntities(last As Last)
        last.SetDefaultLastToeStyleParameters()
    End Sub
    Friend Sub HideLastEntities(last As Last)
        last.SetDefaultLastGeneralStyleParameters()
    End Sub
    Friend Sub WriteInsertSections(insert As Insert)
        insert.SetDefaultInsertStyleParameters()
    End Sub
    Friend Sub MarkLastEntities(last As Last)
        last.CalculateLinearMeasurementsFromMults()
    End Sub
    Friend Sub RefreshLast(last As Last)
        last.CalculateTertiaryParameters()
    End Sub
    Friend Sub ConvertInsertCurves(insert As Insert, last As Last)
        insert.CalculateLinearMeasurementsFromDivisions(last)
    End Sub
    Friend Sub ConvertBottomCurves(bottom As Bottom, last As Last)
        bottom.ApplyThicknessScaling(last)
    End Sub
    Friend Sub RefreshInsert(insert As Insert)
        insert.CalculateLinearMeasurementsFromMults()
    End Sub
    Friend Sub RefreshBottom(bottom As Bottom)
        bottom.RecalculateSupportLinearMultipliers()
    End Sub
    Friend Sub WriteBottomCurves(bottom As Bottom)
        bottom.SetDefaultBottomStyleParameters()
    End Sub
    ' The last's length, kept across the parameter import unless the user keeps the imported one.
    Friend Function GetLastParameter(last As Last) As Double
        Return last.Length
    End Function
    Friend Sub SetCurveParameter(last As Last, value As Double)
        last.Length = value
    End Sub
End Module

End Namespace
