Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Input
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports BrariRex.BrariRex

Namespace BrariRex
    ''' <summary>
    ''' Rhino uses this Guid as the command's identity, so it must stay stable and differ from the
    ''' OpenMorphForm Guid, which shares all but the last block.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("74516b50-5c59-480a-b25e-c3c726d0c555"), CommandStyle(Style.ScriptRunner)>
    Public Class OpenFlattenForm
        Inherits Rhino.Commands.Command

        Private Shared _instance As OpenFlattenForm

        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ' Returns the one and only instance of this command.
        Public Shared ReadOnly Property Instance As OpenFlattenForm
            Get
                Return _instance
            End Get
        End Property

        ' Returns the command name
        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return "OpenFlattenForm"
            End Get
        End Property

        ' DLG: open the design tool window
        ' it adds more forms to the flatten form
        ' so the command allows to manage them and show different options
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result

            ' Each command here runs only in the activeWithBridedor2 plug-in state. In any other
            ' state it cancels before reading the view or the user control.
            If Not (StateManagement.GetState(BrariRexPlugIn.Instance) = BrariRexPlugIn.activeWithBridedor2) Then
                Return Result.Cancel
            End If

            Dim plugin As BrariRexPlugIn
            plugin = BrariRexPlugIn.Instance
            Dim last As Rhino.Geometry.Line
            Dim insert As BrariRex.docObj.Foot
            Dim saltoParallel As Boolean

            ' install menu
            If Not plugin.m_UserControl.isMenuInstalled Then
                ' Cancelling before any form is added means no step state is changed when the menu
                ' is absent.
                Return Result.Cancel
            End If

            ' The mode name is upper-cased before the tests, so only the all-caps "BRIDEDOR" test
            ' can match. Any other mode skips the whole design flow and still returns Success.
            If (doc.Views.ActiveView.RealtimeDisplayMode.Name.ToUpper.Contains(("BridedorFullRender")) Or
                        doc.Views.ActiveView.RealtimeDisplayMode.Name.ToUpper.Contains(("BridedorSmartShadow")) Or
                        doc.Views.ActiveView.RealtimeDisplayMode.Name.ToUpper.Contains(("BRIDEDOR"))) Then

                ' Mark the commad as "has been started"
                Command_steps.programRunning = Command_steps.statePlaySingleStep

                ' create form and open it
                plugin.m_UserControl.AddNewForm(BrariRexPlugIn.morphFlattenForm, False, False)


                Dim correct As Boolean


                ' The loop ends only when programRunning is cleared elsewhere or a branch returns.
                ' The branches below are tested in order on every pass, so more than one can run
                ' in a single pass.
                Do While Command_steps.programRunning

                    If (Command_steps.lastStep) Then

                        last = GetFirstLine(plugin)
                        insert = CreateFoot(plugin)
                        saltoParallel = GetLastChoiceOnSalto(insert)
                        plugin.m_UserControl.checkMinimumDistance = GetCheckDistance()

                        ' bucle para asegurar la insercion de un steps

                        correct = False
                        ' Placement repeats until the foot lies inside the shoe. Each retry starts
                        ' from the insert returned by the previous attempt, not from a fresh
                        ' CreateFoot.
                        While Not correct
                            insert = InsertFootStepsDlg(plugin, insert, 0, saltoParallel,
                                            plugin.m_UserControl.widthSchuh, plugin.m_UserControl.lenghtSchuh,
                                            plugin.m_UserControl.heelschuh, plugin.m_UserControl.checkMinimumDistance)

                            If FootInsideShoe(plugin, insert, 0) Then
                                correct = True
                                Logger("Sucefully inserted.")
                            Else
                                MsgBox("Foot not inside shoe.")
                                ' The pause state is set but the inner loop keeps asking, so the
                                ' user cannot leave this step without a valid placement.
                                Command_steps.programRunning = Command_steps.statePauseSingleStep
                            End If
                        End While


                        ' Projection runs only after the inside-shoe check passes, and the slider
                        ' is corrected after projection so it reflects the projected position.
                        ProjectFootOntoGround(plugin, insert)
                        correctSliderPosition(plugin, insert)

                    End If

                    ' select the type of the step previous to the last one
                    If (Command_steps.previousStage) Then

                        last = GetFirstLine(plugin)
                        insert = GetLastInsertInRhino(plugin)

                        GetLastDistanceToLast(insert)

                        SetAttributesOnFootBottom(insert)

                        AdjustLengthAndOrientation(plugin, insert, 0)

                        ProjectFootOntoGround(plugin, insert)

                        correctSliderPosition(plugin, insert)

                        ' Returning here ends the command from inside the loop, so the
                        ' SuspendLayout call below is skipped on this path.
                        Return Result.Success
                    End If


                    ' select the insert
                    If (Command_steps.beforeUpdateLast) Then
                        ' activated on command selection and on command after steps
                        ' to move the last selected step
                        MoveLast(plugin)
                    End If

                    ' in the case of dragging and clicking
                    If (Command_steps.updateLast) Then
                        GetFirstLine(plugin)
                        GetLastInsertInRhino(plugin)
                        GetBottomInjection(plugin)
                    End If

                Loop
                ' This is reached only after programRunning becomes false.
                plugin.m_UserControl.SuspendLayout()
                Logger("Open Flatten Form.")
            End If
            Return Result.Success
        End Function


    End Class
End Namespace

Namespace BrariRex
    ''' <summary>
    ''' Rhino uses this Guid as the command's identity, so it must stay stable and differ from the
    ''' OpenFlattenForm Guid.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("74516b50-5c59-480a-b25e-c3c726d0c556"), CommandStyle(Style.ScriptRunner)>
    Public Class OpenMorphForm
        Inherits Rhino.Commands.Command

        Private Shared _instance As OpenMorphForm

        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ' Returns the one and only instance of this command.
        Public Shared ReadOnly Property Instance As OpenMorphForm
            Get
                Return _instance
            End Get
        End Property

        ' Returns the command name
        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return "OpenMorphForm"
            End Get
        End Property

        ' DLG: open the design tool window
        ' it adds more forms to the flatten form
        ' so the command allows to manage them and show different options
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result

            If Not (StateManagement.GetState(BrariRexPlugIn.Instance) = BrariRexPlugIn.activeWithBridedor2) Then
                Return Result.Cancel
            End If

            Dim bottom As docObj.Bottom
            Dim insert As BrariRex.docObj.Insert
            Dim last As Rhino.Geometry.Line
            Dim plugIn As BrariRexPlugIn
            plugIn = BrariRexPlugIn.Instance
            Dim saltoParallel As Boolean
            Dim model As ModelData

            Dim bowl As Boolean

            ' install menu
            If Not plugIn.m_UserControl.isMenuInstalled Then
                Return Result.Cancel
            End If

            If (doc.Views.ActiveView.RealtimeDisplayMode.Name.ToUpper.Contains(("BRIDEDOR"))) Then

                ' Mark the command as "has been started"
                Command_steps.programRunning = Command_steps.statePlaySingleStep
                model = PutModel()

                plugIn.m_UserControl.AddNewForm(BrariRexPlugIn.morphFlattenForm, False, False)

                While Command_steps.programRunning

                    If (Command_steps.lastStep) Then

                        last = GetFirstLine(plugIn)
                        insert = CreateFoot(plugIn)

                        SetAttributesOnFootBottom(insert)

                        saltoParallel = GetLastChoiceOnSalto(insert)

                        plugIn.m_UserControl.checkMinimumDistance = GetCheckDistance()
                        ' The shoe width, length and heel are read from the user control on every
                        ' pass, so edits made between steps take effect on the next placement.
                        insert = InsertFootStepsDlg(plugIn, insert, 0, saltoParallel,
                                plugIn.m_UserControl.widthSchuh, plugIn.m_UserControl.lenghtSchuh,
                                plugIn.m_UserControl.heelschuh, plugIn.m_UserControl.checkMinimumDistance)

                        ProjectFootOntoGround(plugIn, insert)
                        correctSliderPosition(plugIn, insert)

                        bottom = GetBottomToJint(plugIn)
                        GetShoePositionAdjustments(plugIn.m_UserControl)
                        GetDefaultMorphStrategy()
                        ' Shoe adjustments, morph strategy and insert height are loaded before
                        ' AdjustLengthAndOrientation, which the existing note says propagates the
                        ' salto.
                        GetInsertHeight(plugIn.m_UserControl)
                        ' para que se propague el salto
                        AdjustLengthAndOrientation(plugIn, insert, 0)

                        SetDebugInsertHeight(plugIn, plugIn.m_UserControl, insert)

                        bowl = AddBowlFootToTree(bottom, insert)

                        ' para depurar el control de error
                        ProjectFootOntoGround(plugIn, insert)

                        ' The last step returns after one placement, so this branch never loops
                        ' back.
                        Return Result.Success
                    End If

                    ' select the step previous to the last one
                    If (Command_steps.previousStage) Then

                        last = GetFirstLine(plugIn)
                        insert = GetLastInsertInRhino(plugIn)

                        GetLastDistanceToLast(insert)

                        ProjectFootOntoGround(plugIn, insert)

                        correctSliderPosition(plugIn, insert)

                        Return Result.Success
                    End If

                    ' select the insert
                    If (Command_steps.beforeUpdateLast) Then
                        ' activated on command selection and on command after steps
                        ' to move the last selected step
                        MoveLast(plugIn)
                    End If

                    ' in the case of dragging and clicking
                    If (Command_steps.updateLast) Then
                        GetFirstLine(plugIn)
                        GetLastInsertInRhino(plugIn)

                        GetBottomInjection(plugIn)

                    End If

                End While

                plugIn.m_UserControl.SuspendLayout()

            Else

                ' Unlike the flatten command, a wrong display mode here gives a message and
                ' Cancel.
                MsgBox("Change to Solnetia render display mode")
                Return Result.Cancel

            End If
            Return Result.Success
        End Function
    End Class
End Namespace


Namespace BrariRex
    <CommandStyle(Style.ScriptRunner)>
    Public Class AdjustInsertDepth
        Inherits Rhino.Commands.Command

        Private Shared _instance As AdjustInsertDepth

        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ' Returns the one and only instance of this command.
        Public Shared ReadOnly Property Instance As AdjustInsertDepth
            Get
                Return _instance
            End Get
        End Property

        ' Returns the command name
        Public Overrides ReadOnly Property EnglishName As String
            Get
                ' This name is what users type to run the command.
                Return "AdjustInsertDepth"
            End Get
        End Property


        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result

            If Not (StateManagement.GetState(BrariRexPlugIn.Instance) = BrariRexPlugIn.activeWithBridedor2) Then
                Return Result.Cancel
            End If

            Dim path As BrariRex.docObj.Insert
            Dim depth As Double

            ' install menu
            If Not BrariRexPlugIn.Instance.m_UserControl.isMenuInstalled Then
                Return Result.Cancel
            End If


            If (doc.Views.ActiveView.RealtimeDisplayMode.Name.ToUpper.Contains(("BridedorFullRender".ToUpper)) Or
                        doc.Views.ActiveView.RealtimeDisplayMode.Name.ToUpper.Contains(("BridedorSmartShadow".ToUpper))) Then

                ' An existing lastFoot blocks the depth adjustment. 0 is the value of
                ' Result.Success, so the command reports success even though nothing changed.
                If BrariRexPlugIn.Instance.m_UserControl.lastFoot IsNot Nothing Then
                    MsgBox("Foot exists.")
                    Return 0
                End If

                ' seleccionar una ruta
                path = BrariRexPlugIn.Instance.m_UserControl.lastInsert

                ' buscar la profundidad base
                depth = path.p
                ' The base depth is stored on the user control before the follow-up command runs.
                BrariRexPlugIn.Instance.m_UserControl.latestAbsoluteDepth = depth

                ' This runs AdjustLastDepthForInserts by its EnglishName, with echo off. It relies
                ' on that command's Instance being set, which happens when Rhino constructs it.
                RhinoApp.RunScript(AdjustLastDepthForInserts.Instance.EnglishName, False)

                Return Result.Success
            End If
            Return Result.Success
        End Function


    End Class
End Namespace

Namespace BrariRex
    <CommandStyle(Style.ScriptRunner)>
    Public Class AdjustLastDepthForInserts
        Inherits Rhino.Commands.Command

        Private Shared _instance As AdjustLastDepthForInserts

        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ' Returns the one and only instance of this command.
        Public Shared ReadOnly Property Instance As AdjustLastDepthForInserts
            Get
                Return _instance
            End Get
        End Property

        ' Returns the command name
        Public Overrides ReadOnly Property EnglishName As String
            Get
                ' AdjustInsertDepth launches this command through Instance.EnglishName, so a
                ' rename here reaches that call as well.
                Return "AdjustLastDepthForInserts"
            End Get
        End Property

        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result

            If Not (StateManagement.GetState(BrariRexPlugIn.Instance) = BrariRexPlugIn.activeWithBridedor2) Then
                Return Result.Cancel
            End If

            Dim A As Rhino.Geometry.Line
            Dim insert As BrariRex.docObj.Insert
            Dim plugIn As BrariRexPlugIn
            Dim footBottom As BrariRex.docObj.Foot
            Dim depth As Double

            Dim deltaR As Double

            Dim saltoParallel As Boolean
            Dim lastDepth As Double
            Dim saltoLateral As Boolean


            ' install menu
            If Not BrariRexPlugIn.Instance.m_UserControl.isMenuInstalled Then
                Return Result.Cancel
            End If


            '** para aplicar adjustdepth como los demas comandos **
            If (doc.Views.ActiveView.RealtimeDisplayMode.Name.ToUpper.Contains(("BRIDEDOR"))) Then


                plugIn = BrariRexPlugIn.Instance

                A = GetFirstLine(plugIn)
                footBottom = GetLastFootInRhino(plugIn)
                insert = GetLastInsertInRhino(plugIn)


                'cargar el parametro para la suela
                saltoLateral = CBool(GetInsertAttributeDefault(plugIn, GetInsertTypeDefault(plugIn), 1))

                lastDepth = GetLastDepth()

                ' logic for latest version
                deltaR = FindUpperLimitAbsoluteDepth(plugIn, footBottom)


                ' check with the last depth
                If Get_Data_Latest_Build().isLatestBuild Then


                    ' para adaptar el foot al height
                    saltoParallel = GetLastChoiceOnSalto(footBottom)

                    ' se cargan y se actualizan los datos de insert
                    AdjustLengthAndOrientation(plugIn, footBottom, 0)

                    ' modify depth of the last foot and first line
                    depth = FindAdequateDepth(plugIn, insert, deltaR)
                    ' sino el depth es cero
                    If Math.Abs(depth) = 0 Then Exit Function

                    ' The same depth is applied in order: first to the insert and line, then to
                    ' the stored foot, then as the last insert depth, then to the fixed-depth
                    ' inserts.
                    AddDepthForInsert(plugIn, insert, A, footBottom, depth)


                    ' PutFoot is skipped when no foot was found in the document.
                    If Not (footBottom Is Nothing) Then PutFoot(footBottom)


                    ' change the depth of the last foot
                    SetLastInsertDepth(plugIn, insert, depth)

                    ' adjust last depth for inserts
                    ChangeInsertsWithFixedDepth(plugIn, insert, depth, saltoLateral)
                Else
                    ' On a build that is not the latest, only this message is shown, and the
                    ' command still returns Success.
                    MsgBox("The last command is not valid.")
                End If

                Return Result.Success
            End If

            Return Result.Success
        End Function
    End Class
End Namespace
