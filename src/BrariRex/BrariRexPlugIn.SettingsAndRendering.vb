' Holds the plug-in's shared state and its view and dimension-editing helpers. PopulateClasses
' creates each listed holder that is still Nothing, so later code can read it: the model, item and
' project dimension holders with their backup, copy and default twins, the view info, the design
' parts and the document settings. SetRendering and PopulatePerspectiveView work on document views
' found by title. SetRendering picks its display mode from Settings.RenderedMode, and
' PopulatePerspectiveView picks its view from Settings.ViewNames(0). EditSelectedDimensions takes
' selection event arguments and, while miDimensionEdit is nonzero, matches a selected dimension's
' Id against the Guid properties of the three dimension holders. It lets the user edit that
' dimension's text in a modal form, then replaces the document object and writes the new Id back
' into the holder.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports Rhino.Render
Imports Rhino.PlugIns
Imports Rhino.UI
Imports System.Reflection

Imports System.Drawing
Imports Rhino.FileIO
Imports Rhino.DocObjects
Imports System.Windows.Forms
Imports Rhino.Display
Imports BrariRex.BrariRex

Namespace BrariRex
Partial Public Class BrariRexPlugIn
    Inherits Rhino.PlugIns.PlugIn

    ''' <summary>
    ''' Shadows hides the base PlugIn.Settings behind this plug-in's own PlugInSettings; it starts
    ''' as a new instance, and PopulateClasses creates it again if it has since been set to Nothing.
    ''' </summary>
    Public Shadows Property Settings As New PlugInSettings()
    ''' <summary>
    ''' EditSelectedDimensions scans the Guid-typed properties of this primary holder for dimension
    ''' object Ids and writes each replacement object's Id back into the matching property.
    ''' PopulateClasses clones ModelDimensionsCopy from this holder; the Backup and Default twins
    ''' start as fresh instances.
    ''' </summary>
    Public Property ModelDimensions As ModelInfo
    Public Property ModelDimensionsBackup As ModelInfo
    Public Property ModelDimensionsCopy As ModelInfo
    Public Property ModelDimensionsDefault As ModelInfo
    ''' <summary>
    ''' Follows the same four-way pattern as the model holders: ItemDimensions is the one searched
    ''' when editing, and ItemDimensionsCopy is cloned from it.
    ''' </summary>
    Public Property ItemDimensions As ItemInfo
    Public Property ItemDimensionsBackup As ItemInfo
    Public Property ItemDimensionsCopy As ItemInfo
    Public Property ItemDimensionsDefault As ItemInfo
    ''' <summary>
    ''' Follows the same pattern again; ProjectDimensionsCopy is cloned from ProjectDimensions, so
    ''' ProjectDimensions must exist before the copy is made.
    ''' </summary>
    Public Property ProjectDimensions As ProjectInfo
    Public Property ProjectDimensionsCopy As ProjectInfo
    Public Property ProjectDimensionsBackup As ProjectInfo
    Public Property ProjectDimensionsDefault As ProjectInfo
    Public Property CurrentViewInfo As ViewInfo
    Public Property SavedViewInfo As ViewInfo
    ''' <summary>
    ''' Switch for EditSelectedDimensions: while it is 0 the handler returns at once, and any other
    ''' value lets a selected tracked dimension open the edit form.
    ''' </summary>
    Public miDimensionEdit As Integer
    ''' <summary>
    ''' Holds the dimension's text as it was before the latest edit; it is set just before the edit
    ''' form opens.
    ''' </summary>
    Public DimensionText As String

    ''' <summary>
    ''' Read anew on every access, so it follows whichever document Rhino has active at the moment
    ''' of the call.
    ''' </summary>
    Public ReadOnly Property ActiveDoc As RhinoDoc
        Get
            Return RhinoDoc.ActiveDoc
        End Get
    End Property

    Public ReadOnly Property MainView As RhinoView
        Get
            Return ActiveDoc.Views.ActiveView
        End Get
    End Property

    Public Function IsRunningV5OrHigher(doc As RhinoDoc) As Boolean
        ' ExeVersion is the major version number, so every release from 5 on passes.
        Return RhinoApp.ExeVersion >= 5
    End Function

    Public Function IsRunningMac(doc As RhinoDoc) As Boolean
        ' True only when the host runs on macOS; PopulatePerspectiveView then skips the named-view
        ' lookup and takes its fallback branch.
        Return Rhino.Runtime.HostUtils.RunningOnOSX
    End Function

    ''' <summary>
    ''' The font families installed on this machine, for the dimension editor's list.
    ''' </summary>
    Public Shared Function TrueFont() As FontFamily()
        Return FontFamily.Families
    End Function

    Public Function Form_Font() As Font
        ' The system dialog font, which is set on the dimension edit form before it is shown.
        Return SystemFonts.DialogFont
    End Function

    ''' <summary>
    ''' Picks one display mode and applies it to the main view and to the views titled Ption, Tisp,
    ''' Front and Right. For example, RenderedMode True gives all five views "Rendered", and False
    ''' gives them "Shaded".
    ''' </summary>
    Public Function SetRendering()
        Dim Ption As RhinoView
        Dim Tisp As RhinoView
        Dim Front As RhinoView
        Dim Right As RhinoView
        ' The flag is true only when RenderedMode equals True; every other value leads to the
        ' "Shaded" branch.
        Dim isProductUngraded As Boolean = Instance.Settings.RenderedMode = True
        Dim RenderingMode As DisplayModeDescription
        If isProductUngraded = True Then
            RenderingMode = DisplayModeDescription.FindByName("Rendered")
        Else
            RenderingMode = DisplayModeDescription.FindByName("Shaded")
        End If

        ' Any exception in this block ends the remaining assignments without a message, so the
        ' views after the failing step keep their old mode.
        Try
            ' The main view is set first so it still changes if a named view below is missing;
            ' Find returns Nothing for an absent name, and such a view is skipped while the
            ' later views are still set.
            Instance.MainView.ActiveViewport.DisplayMode = RenderingMode

            '렌더링모드 설정
            '주심뷰
            Ption = ActiveDoc.Views.Find("Ption", False)
            If Ption IsNot Nothing Then Ption.ActiveViewport.DisplayMode = RenderingMode

            '결심뷰
            Tisp = ActiveDoc.Views.Find("Tisp", False)
            If Tisp IsNot Nothing Then Tisp.ActiveViewport.DisplayMode = RenderingMode

            'Front
            Front = ActiveDoc.Views.Find("Front", False)
            If Front IsNot Nothing Then Front.ActiveViewport.DisplayMode = RenderingMode

            'Right
            Right = ActiveDoc.Views.Find("Right", False)
            If Right IsNot Nothing Then Right.ActiveViewport.DisplayMode = RenderingMode

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Sets Instance.PerspectiveView to the view whose title equals Settings.ViewNames(0). Each
    ''' branch looks up exactly the name it compared, so for a listed name the result is the same as
    ''' Find(ViewNames(0)). A name not in the list leaves PerspectiveView as it was; for example,
    ''' "3V" gives Find("3V", False).
    ''' </summary>
    Public Function PopulatePerspectiveView()
        ' And evaluates both checks; the lookup runs only from version 5 on and off macOS, and
        ' every other case takes the Else branch.
        If IsRunningV5OrHigher(ActiveDoc) And IsRunningMac(ActiveDoc) = False Then
            Try
                '주심.결심
                If Instance.Settings.ViewNames(0) = "Ption" Then
                    ' Find's second argument is compareCase, so False matches the view title
                    ' without regard to case.
                    Instance.PerspectiveView = ActiveDoc.Views.Find("Ption", False)
                ElseIf Instance.Settings.ViewNames(0) = "Tisp" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("Tisp", False)
                ElseIf Instance.Settings.ViewNames(0) = "Front" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("Front", False)
                ElseIf Instance.Settings.ViewNames(0) = "Back" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("Back", False)
                ElseIf Instance.Settings.ViewNames(0) = "Top" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("Top", False)
                ElseIf Instance.Settings.ViewNames(0) = "Bottom" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("Bottom", False)
                ElseIf Instance.Settings.ViewNames(0) = "Right" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("Right", False)
                ElseIf Instance.Settings.ViewNames(0) = "Left" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("Left", False)
                ElseIf Instance.Settings.ViewNames(0) = "QuadAxodrome" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("QuadAxodrome", False)
                ElseIf Instance.Settings.ViewNames(0) = "NewXhat" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("NewXhat", False)
                ElseIf Instance.Settings.ViewNames(0) = "Yhat" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("Yhat", False)
                ElseIf Instance.Settings.ViewNames(0) = "Zhat" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("Zhat", False)
                ElseIf Instance.Settings.ViewNames(0) = "1" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("1", False)
                ElseIf Instance.Settings.ViewNames(0) = "2" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("2", False)
                ElseIf Instance.Settings.ViewNames(0) = "3" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("3", False)
                ElseIf Instance.Settings.ViewNames(0) = "4" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("4", False)
                ElseIf Instance.Settings.ViewNames(0) = "5" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("5", False)
                ElseIf Instance.Settings.ViewNames(0) = "6" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("6", False)
                ElseIf Instance.Settings.ViewNames(0) = "7" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("7", False)
                ElseIf Instance.Settings.ViewNames(0) = "8" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("8", False)
                ElseIf Instance.Settings.ViewNames(0) = "3V" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("3V", False)
                ElseIf Instance.Settings.ViewNames(0) = "4V" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("4V", False)
                ElseIf Instance.Settings.ViewNames(0) = "5V" Then
                    Instance.PerspectiveView = ActiveDoc.Views.Find("5V", False)
                End If
            Catch ex As Exception
                ' Reached when reading ViewNames(0) throws, for example when the list is Nothing
                ' or empty; PerspectiveView then becomes the view with this exact title, or
                ' Nothing when no view has it.
                Instance.PerspectiveView = ActiveDoc.Views.Find("Viewport is not perspective.", False)
            End Try
        Else
            ' Uses the same fallback lookup as the Catch above, for versions before 5 and for
            ' macOS.
            Instance.PerspectiveView = ActiveDoc.Views.Find("Viewport is not perspective.", False)
        End If
    End Function

    ''' <summary>
    ''' Creates each listed holder that is Nothing and leaves existing ones untouched, so repeated
    ''' calls keep earlier edits. Order matters: each Copy is cloned from its primary, so the
    ''' primary must be created before it.
    ''' </summary>
    Public Function PopulateClasses() As Boolean
        If Instance.ModelDimensions Is Nothing Then
            Instance.ModelDimensions = New ModelInfo()
        End If

        If Instance.ModelDimensionsBackup Is Nothing Then
            Instance.ModelDimensionsBackup = New ModelInfo()
        End If

        If Instance.ModelDimensionsCopy Is Nothing Then
            ' ModelDimensions is guaranteed to be set just above; the copy is made only while it
            ' is Nothing, so later changes to ModelDimensions never reach an existing copy.
            Instance.ModelDimensionsCopy = Instance.ModelDimensions.Clone()
        End If

        If Instance.ModelDimensionsDefault Is Nothing Then
            Instance.ModelDimensionsDefault = New ModelInfo()
        End If

        If Instance.ItemDimensions Is Nothing Then
            Instance.ItemDimensions = New ItemInfo()
        End If

        If Instance.ItemDimensionsBackup Is Nothing Then
            Instance.ItemDimensionsBackup = New ItemInfo()
        End If

        If Instance.ItemDimensionsCopy Is Nothing Then
            ' Follows the same rule as the model copy: it is cloned once from ItemDimensions,
            ' which is created just above when missing.
            Instance.ItemDimensionsCopy = Instance.ItemDimensions.Clone()
        End If

        If Instance.ItemDimensionsDefault Is Nothing Then
            Instance.ItemDimensionsDefault = New ItemInfo()
        End If

        If Instance.ProjectDimensions Is Nothing Then
            Instance.ProjectDimensions = New ProjectInfo()
        End If

        If Instance.ProjectDimensionsCopy Is Nothing Then
            ' ProjectDimensions is created just above when missing, so Clone always has an
            ' instance to copy.
            Instance.ProjectDimensionsCopy = Instance.ProjectDimensions.Clone()
        End If

        If Instance.ProjectDimensionsBackup Is Nothing Then
            Instance.ProjectDimensionsBackup = New ProjectInfo()
        End If

        If Instance.ProjectDimensionsDefault Is Nothing Then
            Instance.ProjectDimensionsDefault = New ProjectInfo()
        End If

        If Instance.CurrentViewInfo Is Nothing Then
            Instance.CurrentViewInfo = New ViewInfo()
        End If

        If Instance.SavedViewInfo Is Nothing Then
            Instance.SavedViewInfo = New ViewInfo()
        End If

        ' The design's parts and the document settings are holders too: a new build and the document
        ' read work on them, so they are created here when missing, as the holders above.
        If Instance.ForefootActive Is Nothing Then Instance.ForefootActive = New Foot()
        If Instance.ForefootPrototype Is Nothing Then Instance.ForefootPrototype = New Foot()
        If Instance.LastActive Is Nothing Then Instance.LastActive = New Last()
        If Instance.LastActiveBackup Is Nothing Then Instance.LastActiveBackup = New Last()
        If Instance.LastBlank Is Nothing Then Instance.LastBlank = New Last()
        If Instance.LastPrototype Is Nothing Then Instance.LastPrototype = New Last()
        If Instance.InsertActive Is Nothing Then Instance.InsertActive = New Insert()
        If Instance.InsertActiveBackup Is Nothing Then Instance.InsertActiveBackup = New Insert()
        If Instance.InsertBlank Is Nothing Then Instance.InsertBlank = New Insert()
        If Instance.InsertPrototype Is Nothing Then Instance.InsertPrototype = New Insert()
        If Instance.BottomActive Is Nothing Then Instance.BottomActive = New Bottom()
        ' SupportActiveBackup and SupportBlank hold Bottom instances, the same type as
        ' BottomActive and BottomPrototype.
        If Instance.SupportActiveBackup Is Nothing Then Instance.SupportActiveBackup = New Bottom()
        If Instance.SupportBlank Is Nothing Then Instance.SupportBlank = New Bottom()
        If Instance.BottomPrototype Is Nothing Then Instance.BottomPrototype = New Bottom()
        If Instance.CurrentDocumentSettings Is Nothing Then Instance.CurrentDocumentSettings = New DocumentSettings()

        ' Settings starts as a new instance through its initializer; this check covers the case
        ' where it has been set to Nothing since.
        If Instance.Settings Is Nothing Then
            Instance.Settings = New PlugInSettings()
        End If
    End Function

    '버전별도면 치수 편집기 설정
    Private Sub EditSelectedDimensions(sender As Object, e As RhinoObjectSelectionEventArgs)

        ' Handler for selection event arguments; with miDimensionEdit at 0, no selection is
        ' inspected.
        If miDimensionEdit = 0 Then Exit Sub

        Dim linearDimension As LinearDimension
        Dim angularDimension As AngularDimension
        Dim radialDimension As RadialDimension

        ' Makes three passes: i = 0 searches ModelDimensions with
        ' Settings.ModelDimensionAttributes, i = 1 searches ProjectDimensions with
        ' ProjectDimensionAttributes, and i = 2 searches ItemDimensions with
        ' ItemDimensionAttributes. Within each pass, linear, angular and radial dimensions are
        ' tried in that order in separate Try blocks, so a failure in one kind does not stop the
        ' next. The first match edits one dimension and ends the Sub.
        For i As Integer = 0 To 2

            Dim attr As PropertyInfo()
            Dim proj As Object
            Dim attributes As Object

            Try
                If i = 0 Then
                    ' GetProperties returns the public instance properties of the holder's runtime
                    ' type; each one is read by name in the loops below.
                    attr = Instance.ModelDimensions.GetType().GetProperties()
                    proj = Instance.ModelDimensions
                    attributes = Instance.Settings.ModelDimensionAttributes
                ElseIf i = 1 Then
                    attr = Instance.ProjectDimensions.GetType().GetProperties()
                    proj = Instance.ProjectDimensions
                    attributes = Instance.Settings.ProjectDimensionAttributes
                ElseIf i = 2 Then
                    attr = Instance.ItemDimensions.GetType().GetProperties()
                    proj = Instance.ItemDimensions
                    attributes = Instance.Settings.ItemDimensionAttributes
                End If

                ' Only the LinearDimensionObject items of e.Selection are visited; objects of
                ' other kinds are skipped, so the rest of the selection is still checked.
                For Each rhObject As LinearDimensionObject In e.Selection.OfType(Of LinearDimensionObject)()
                    linearDimension = rhObject.LinearDimensionGeometry

                    If (Not linearDimension Is Nothing) And (Not rhObject Is Nothing) Then

                        For Each atr As PropertyInfo In attr
                            '프로젝트 속성에서 치수 유니크키 값 속성 찾기

                            Dim getValue As Object = CallByName(proj, atr.Name, CallType.Get)

                            If getValue IsNot Nothing Then
                                If getValue.GetType Is GetType(Guid) Then
                                    ' The holder stores document object Ids, so this test links
                                    ' the selected dimension to the holder property that tracks
                                    ' it.
                                    If CType(getValue, Guid) = rhObject.Id Then

                                        DimensionText = linearDimension.Text
                                        ' If the dimension text is empty, this Substring call
                                        ' throws; the Catch below then ends this kind's search for
                                        ' the current pass.
                                        Dim lastChar As String = DimensionText.Substring(DimensionText.Length - 1, 1)
                                        Dim unit As String = ""
                                        ' Keeps a trailing unit word so that only the value is
                                        ' replaced. For example, text "120Civil" gives unit
                                        ' "Civil", and if DimensionInput.Text is "130" after the
                                        ' dialog, the new text is "130Civil". Text ending in
                                        ' neither word gets no suffix.
                                        If DimensionText.EndsWith("Capital") Then unit = "Capital"
                                        If DimensionText.EndsWith("Civil") Then unit = "Civil"

                                        ' ShowDialog blocks until the form closes, so the text
                                        ' read on the following lines is whatever was left once
                                        ' editing finished.
                                        Dim dimFrm As EditDimensionForm = EditDimensionForm.GetInstance
                                        dimFrm.DimensionTextBox.Text = linearDimension.Text
                                        dimFrm.StartPosition = FormStartPosition.Manual
                                        dimFrm.FontsLoadList(BrariRexPlugIn.TrueFont())
                                        dimFrm.Font = Form_Font()
                                        dimFrm.ShowDialog()

                                        linearDimension.Text = DimensionInput.Text & unit

                                        ' Deletes the old object quietly by its stored Id and adds
                                        ' a new dimension with the edited text and the pass's
                                        ' attributes. Writing the new Id into the same property
                                        ' keeps the holder pointing at the live object.
                                        ActiveDoc.Objects.Delete(getValue, True)
                                        Dim objectGuid As Guid = ActiveDoc.Objects.AddLinearDimension(linearDimension, CType(attributes, ObjectAttributes))
                                        CallByName(proj, atr.Name, CallType.Let, objectGuid)
                                        ActiveDoc.Views.Redraw()
                                        ' Exit Sub ends all three passes after the first edit, so
                                        ' at most one dimension is changed per call.
                                        Exit Sub

                                    End If
                                End If
                            End If
                        Next
                    End If
                Next
            Catch ex As Exception
            End Try

            Try
                ' Runs the same search as the linear block for angular dimensions, reusing attr,
                ' proj and attributes from the current pass.
                For Each rhObject As AngularDimensionObject In e.Selection.OfType(Of AngularDimensionObject)()
                    angularDimension = rhObject.AngularDimensionGeometry

                    If (Not angularDimension Is Nothing) And (Not rhObject Is Nothing) Then

                        For Each atr As PropertyInfo In attr
                            '프로젝트 속성에서 치수 유니크키 값 속성 찾기

                            Dim getValue As Object = CallByName(proj, atr.Name, CallType.Get)

                            If getValue IsNot Nothing Then
                                If getValue.GetType Is GetType(Guid) Then
                                    If CType(getValue, Guid) = rhObject.Id Then

                                        DimensionText = angularDimension.Text
                                        Dim lastChar As String = DimensionText.Substring(DimensionText.Length - 1, 1)
                                        Dim unit As String = ""
                                        If DimensionText.EndsWith("Capital") Then unit = "Capital"
                                        If DimensionText.EndsWith("Civil") Then unit = "Civil"

                                        Dim dimFrm As EditDimensionForm = EditDimensionForm.GetInstance
                                        dimFrm.DimensionTextBox.Text = angularDimension.Text
                                        dimFrm.StartPosition = FormStartPosition.Manual
                                        dimFrm.FontsLoadList(BrariRexPlugIn.TrueFont())
                                        dimFrm.Font = Form_Font()
                                        dimFrm.ShowDialog()

                                        angularDimension.Text = DimensionInput.Text & unit

                                        ActiveDoc.Objects.Delete(getValue, True)
                                        Dim objectGuid As Guid = ActiveDoc.Objects.AddAngularDimension(angularDimension, CType(attributes, ObjectAttributes))
                                        CallByName(proj, atr.Name, CallType.Let, objectGuid)
                                        ActiveDoc.Views.Redraw()
                                        Exit Sub

                                    End If
                                End If
                            End If
                        Next
                    End If
                Next
            Catch ex As Exception
            End Try

            Try
                ' Runs the same search for radial dimensions; it is the last kind tried before the
                ' next pass begins.
                For Each rhObject As RadialDimensionObject In e.Selection.OfType(Of RadialDimensionObject)()
                    radialDimension = rhObject.RadialDimensionGeometry

                    If (Not radialDimension Is Nothing) And (Not rhObject Is Nothing) Then

                        For Each atr As PropertyInfo In attr
                            '프로젝트 속성에서 치수 유니크키 값 속성 찾기

                            Dim getValue As Object = CallByName(proj, atr.Name, CallType.Get)

                            If getValue IsNot Nothing Then
                                If getValue.GetType Is GetType(Guid) Then
                                    If CType(getValue, Guid) = rhObject.Id Then

                                        DimensionText = radialDimension.Text
                                        Dim lastChar As String = DimensionText.Substring(DimensionText.Length - 1, 1)
                                        Dim unit As String = ""
                                        If DimensionText.EndsWith("Capital") Then unit = "Capital"
                                        If DimensionText.EndsWith("Civil") Then unit = "Civil"

                                        Dim dimFrm As EditDimensionForm = EditDimensionForm.GetInstance
                                        dimFrm.DimensionTextBox.Text = radialDimension.Text
                                        dimFrm.StartPosition = FormStartPosition.Manual
                                        dimFrm.FontsLoadList(BrariRexPlugIn.TrueFont())
                                        dimFrm.Font = Form_Font()
                                        dimFrm.ShowDialog()

                                        radialDimension.Text = DimensionInput.Text & unit

                                        ActiveDoc.Objects.Delete(getValue, True)
                                        Dim objectGuid As Guid = ActiveDoc.Objects.AddRadialDimension(radialDimension, CType(attributes, ObjectAttributes))
                                        CallByName(proj, atr.Name, CallType.Let, objectGuid)
                                        ActiveDoc.Views.Redraw()
                                        Exit Sub

                                    End If
                                End If
                            End If
                        Next
                    End If
                Next
            Catch ex As Exception
            End Try

        Next
    End Sub

End Class
End Namespace
