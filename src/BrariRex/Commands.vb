' Rhino commands for a shoe-last and orthotic workflow: adjusting CS plane offsets, customizing
' fit by foot-length band, adjusting the orthotic to the blank, and collecting picked points for
' placing copies of the bottom. Each command class keeps a shared Instance and has a RunCommand
' that pulls the current last, bottom or insert through shared helpers and settings. The fit and
' orthotic commands first call Test_if_commands_can_be_started_NEW and disable CheckableButton3 on
' the plug-in's user control, then check FitsExist before doing any work. Fit customization loops
' on user input and applies the temporary fit transform after every pass.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports BrariRex.BrariRex.ShapeChanger
Imports BrariRex.BrariRex.DocumentSettings
Imports Rhino.UI
Imports BrariRex.BrariRex.BrariRexPlugIn

Namespace BrariRex

    ''' <summary>
    ''' Command that copies the insert's forefoot and heel CS offsets into the default variant slot
    ''' of that insert.
    ''' </summary>
    Public Class AdjustCSPlanePositions
        Inherits Rhino.Commands.Command

        ''' <summary>
        ''' Holds the most recently constructed instance, so Instance returns Nothing until Rhino
        ''' has created the command.
        ''' </summary>
        Shared _AdjustCSPlanePositions As AdjustCSPlanePositions
        Public Sub New()
            _AdjustCSPlanePositions = Me

        End Sub

        Public Shared ReadOnly Property Instance() As AdjustCSPlanePositions
            Get
                Return _AdjustCSPlanePositions
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "adjust_CS_plane_positions"
            End Get
        End Property

        ''' <summary>
        ''' Does nothing unless TestCSInstance accepts the insert, and returns Success either way.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result


            Dim goCSuperSub As Insert = GetInsert(siFoot)
            ' GetInsert is called a second time here; Math.Abs keeps the slot index non-negative,
            ' so a SlotID of -3 becomes slot 3.
            Dim goCSuperSubVariantSlot As Integer = Math.Abs(GetInsert(siFoot).SlotID * 1)

            If TestCSInstance(goCSuperSub) Then
                ' Each offset is read from the "CS" section of the insert's Info with an empty
                ' default, then stored under a name prefixed with "CSOffset" for the same slot.
                setDefaultVariantSlot("CSOffset Forefoot", getParameter("CS", "Offset Forefoot", goCSuperSub.Info, "") * 1, goCSuperSubVariantSlot)


                setDefaultVariantSlot("CSOffset Heel", getParameter("CS", "Offset Heel", goCSuperSub.Info, "") * 1, goCSuperSubVariantSlot)


            End If

            Return Result.Success

        End Function


    End Class

    '##########################################################################################################################################################################################################################################


    <CommandStyle(Style.ScriptRunner)> _
    Public Class AdjustFitCustomization
        Inherits Rhino.Commands.Command

        Shared _AdjustFitCustomization As AdjustFitCustomization
        Public Sub New()
            _AdjustFitCustomization = Me

        End Sub

        Public Shared ReadOnly Property Instance() As AdjustFitCustomization
            Get
                Return _AdjustFitCustomization
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "adjust_Fit_customization"
            End Get
        End Property

        ''' <summary>
        ''' Sets up slider and mask settings, derives length-based change amounts, then repeatedly
        ''' reads user input and applies a fit correction factor chosen from the foot-length band.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result

            Const foot As Integer = 0

            ' Read before the start check so it can be copied into
            ' BrariRex_UseEnterKeyToSubmitAnswer later.
            Dim usingEnterKeyToSubmitAnswer As Boolean = (GetHardCodedSettingsBoolean("MainCommands.watch3DMouseInSolnetiaScript"))

            ' The button is disabled only after the start check passes; a failed check cancels
            ' before any state changes.
            If (Test_if_commands_can_be_started_NEW()) = False Then
                Return Result.Cancel
            Else
                Dim BrariRexCommand As BrariRexPlugIn = BrariRexPlugIn.Instance
                BrariRexCommand.m_UserControl.CheckableButton3.Enabled = False
            End If


            ' FitsExist returning 0 means there is nothing to customize, so the command stops with
            ' a message.
            If FitsExist() = 0 Then
                MsgBox("No Fit Data is available.")
                Return Result.Cancel
            End If

            Dim theBlank As Last = GetLast(foot)

            ' The insert comes from index 4, while the last comes from index 0 (foot).
            Dim goCSuperSub As Insert = GetInsert(4)

            Dim goCSuperSubVariantSlot As Integer = Math.Abs(GetInsert(4).SlotID * 1)

            ' The current mask colour and mm-per-tick are captured before the settings below
            ' overwrite them.
            Dim thePreviousParameterMaskColor As System.Drawing.Color = ParameterMaskColor
            Dim thePreviousMmPerTick As Double = mmPerTick

            Dim corSetting_A As Double

            Dim C1limitOFFSET As Double


            Dim C1limitOFFSETquater2quater As Double


            Dim C1limitOFFSETquater3quater As Double


            Dim currentFootPos As Double


            Dim goCalculatedHeight As Double


            Dim gdblDistance As Double


            Dim myCurrentFootLength As Double

            Dim default_corSetting_As As Double


            Dim C1limitOFFSETneck As Double


            Dim gdblPercent As Double


            Dim C1limitOFFSET_1j2 As Double


            Dim footLength As Double


            Dim guiCornerForefootRotate As Boolean


            Dim footHeight As Double


            Dim gdblChange As Double

            Dim gdblChange05 As Double

            Dim gdblChange075 As Double


            Dim gdblChange2 As Double

            Dim gdblChange15 As Double


            Dim gdblChangeHeel As Double


            Dim gdblChangeForefoot As Double


            Dim gdblChangeMiddle As Double

            Dim blnMove2Points As Boolean
            '=====================================
            ' Prepare Area
            'en esta subrutina obtenemos datos importantes e iniciales para poder continuar con el programa

            footLength = (theBlank.IpsLast - 58) / 120 * 170 + 63
            '=====================================
            ' Manage Sliders -- Basic Controls Area
            ' setup basic settings based on how the user had things set in command sequence
            BrariRex_UseEnterKeyToSubmitAnswer = usingEnterKeyToSubmitAnswer
            ' Slider resolution and mask colour come from the hard-coded settings, replacing
            ' whatever the previous command left.
            mmPerTick = GetHardCodedSettingsDouble("Slider.mmPerTick")
            ParameterMaskColor = GetHardCodedSettingsColor("ParameterBar.ColorEnabledFitParameters")

            guiCornerForefootRotate = True



            '---------------------------------------------------------------------------------------------------
            If GetHardCodedSettingsBoolean("CornerHeels.Enable") = True Then

                ' do nothing
            Else
                ' setup vars to make the math work easily.
                If footLength >= 258 Then
                    ' footLength was mapped from IpsLast as (IpsLast - 58) / 120 * 170 + 63, so
                    ' IpsLast 178 gives 233. This block runs only when corner heels are disabled
                    ' and that length is at least 258; for 270 the offset is 150 / 4 + 123 =
                    ' 160.5.
                    C1limitOFFSET = (footLength - 120) / 4 + 123
                    ' For a length of 270 this is 90, and the next line gives 108.
                    C1limitOFFSETquater2quater = (footLength / 3)


                    C1limitOFFSETquater3quater = (footLength / 2.5)


                    ' Offset as a fraction of length, for example 160.5 / 270 ≈ 0.594.
                    currentFootPos = (C1limitOFFSET / footLength)

                    footHeight = ReturnLastHeight(theBlank)

                    ' Insert height sampled at footLength minus a third of it, which is position
                    ' 180 for a length of 270.
                    goCalculatedHeight = goCSuperSub.HeightAtPos(((footLength - C1limitOFFSETquater2quater)))


                    ' Difference between the last height and the insert height at that position.
                    gdblDistance = (footHeight - goCalculatedHeight)

                    myCurrentFootLength = GetFootLength(theBlank)


                    ' The factor 0 makes this 0 for any length; the following lines are 0.5%,
                    ' 0.75%, 2% and 1.5% of length, which for 270 are 1.35, 2.025, 5.4 and 4.05.
                    gdblChange = 0 / 100 * footLength

                    gdblChange05 = 0.5 / 100 * footLength


                    gdblChange075 = 0.75 / 100 * footLength

                    gdblChange2 = 2 / 100 * footLength

                    gdblChange15 = 1.5 / 100 * footLength

                    ' Cleared here; each length branch in the input loop sets it back to True.
                    gblnLimitFitRateChange = False


                End If
            End If

            ' These two offsets are computed for every length, including when corner heels are
            ' enabled. For 270 the neck offset is 150 / 6 + 115 = 140.
            C1limitOFFSETneck = (footLength - 120) / 6 + 115
            C1limitOFFSET_1j2 = (footLength - 120) / 4 + 123


            ' Neck-to-offset gap as a percentage of length, for 270 equal to (140 - 160.5) / 270 *
            ' 100 ≈ -7.59.
            gdblPercent = ((C1limitOFFSETneck - C1limitOFFSET_1j2) / footLength) * 100



            ' The bands together cover every length; 243 and 258 themselves fall in the middle
            ' band. Only the heel percentage differs between bands.
            Select Case footLength

                Case Is < 243

                    ' For a length of 233: heel 0.5825, forefoot 6.99, middle -2.5% / 1.5 ≈
                    ' -3.883.
                    gdblChangeHeel = 0.25 / 100 * footLength


                    gdblChangeForefoot = 3 / 100 * footLength

                    gdblChangeMiddle = -2.5 / 100 * footLength / 1.5


                Case 243 To 258

                    gdblChangeHeel = 0.75 / 100 * footLength


                    gdblChangeForefoot = 3 / 100 * footLength

                    gdblChangeMiddle = -2.5 / 100 * footLength / 1.5

                Case Is > 258
                    ' Long feet get a negative heel change of 1% of length.
                    gdblChangeHeel = -1 / 100 * footLength

                    gdblChangeForefoot = 3 / 100 * footLength

                    gdblChangeMiddle = -2.5 / 100 * footLength / 1.5

            End Select

            ' From here on, length comes from GetFootLength rather than from the IpsLast mapping
            ' above, so the two can place a foot in different bands.
            myCurrentFootLength = GetFootLength(theBlank)



            ' Always 0, because the factor is 0.
            gdblChange = 0 / 180 * myCurrentFootLength

            Dim gdblDefaultEllipse As Double


            gdblDefaultEllipse = 30

            blnMove2Points = True

            Dim selectedOption As GetResult
            ' Each pass builds a fresh GetOption. The pass ends by applying the transform, and the
            ' loop repeats only while the GetResult equals 3.
            Do
                Dim go As New GetOption()
                ' who cares if we click enter when setting an option?
                ' this is just so if not valid we don't get click enter does nothing
                ' to bail you have to press esc
                go.AcceptNothing(True)
                ' Leaves the loop, without applying the transform, when the getter does not report
                ' Success.
                If go.CommandResult <> Rhino.Commands.Result.Success Then
                    Exit Do
                End If

                ' The GetResult is compared below as the integer codes 1, 2 and 3.
                selectedOption = go.Get()

                If selectedOption = 1 Then 'scroller

                    myCurrentFootLength = GetFootLength(theBlank)


                    Dim lastHeel As Double
                    ' Heel and forefoot are scaled by lastScaleX and the width below by
                    ' lastScaleY; the height is used unscaled.
                    lastHeel = ReturnLastHeel(theBlank) * lastScaleX
                    Dim lastForeFoot As Double
                    lastForeFoot = ReturnLastForefoot(theBlank) * lastScaleX

                    Dim footLength2 As Double
                    footLength2 = GetFootLength(theBlank)

                    Dim myWidth = ReturnLastWidth(theBlank) * lastScaleY

                    footHeight = ReturnLastHeight(theBlank)

                    ' Each band sets a status text and a correction factor: 51 below 243, 44 from
                    ' 243 to 258, and 33 above 258.
                    Select Case myCurrentFootLength


                        Case Is < 243
                            myMessageBoxText = "Adjust Fit Customization: Length Less then 243."
                            ' The heel drop is the last height minus the insert height from
                            ' ReturnHeightAtStepHeight(0.1, 2).
                            Dim myFootHeelDrop01 = (footHeight - ReturnHeightAtStepHeight(goCSuperSub, 0.1, 2))

                            ' Only a drop under 4 changes the message. A drop over 21 or from 4 to
                            ' 19.9999 leaves it as set, and a value between 19.9999 and 21 matches
                            ' no case.
                            Select Case myFootHeelDrop01

                                Case Is > 21
                                    'no change


                                Case 4 To 19.9999

                                    'no change


                                Case Is < 4
                                    myMessageBoxText = "Adjust Fit Customization: Heels don't appear to be rockered enough."

                            End Select

                            calculateTmpmyFitTransFormCorFactor(51)

                            ' Every band in both branches sets this flag after choosing its
                            ' factor.
                            gblnLimitFitRateChange = True


                        Case 243 To 258
                            myMessageBoxText = "Adjust Fit Customization: Length between 243 and 258."

                            calculateTmpmyFitTransFormCorFactor(44)
                            gblnLimitFitRateChange = True

                        Case Is > 258

                            myMessageBoxText = "Adjust Fit Customization: Length over 258."

                            calculateTmpmyFitTransFormCorFactor(33)
                            gblnLimitFitRateChange = True

                    End Select


                ElseIf selectedOption = 2 Then
                    myCurrentFootLength = GetFootLength(theBlank)


                    Dim footOuterWidth2 As Double
                    ' Same band-to-factor mapping as the first branch, but the adjusted width is
                    ' read and no status text is set.
                    footOuterWidth2 = ReturnLastWidthAdjusted(theBlank)

                    Select Case myCurrentFootLength


                        Case Is < 243


                            calculateTmpmyFitTransFormCorFactor(51)
                            gblnLimitFitRateChange = True



                        Case 243 To 258


                            calculateTmpmyFitTransFormCorFactor(44)
                            gblnLimitFitRateChange = True




                        Case Is > 258

                            calculateTmpmyFitTransFormCorFactor(33)
                            gblnLimitFitRateChange = True



                    End Select

                    ' no need to set gblnLimitFitRateChange since I'm already in it...

                End If

                ' Runs after every pass, whichever branch matched or when neither did.
                ApplyTmpmyFitTransform(theBlank, goCSuperSub)

            Loop Until selectedOption <> 3 'until not toggle

            ' Success is returned when the loop ends, whether it ended by a non-Success command
            ' result or by a result other than 3.
            Return Result.Success

        End Function

    End Class

    '##########################################################################################################################################################################################################################################


    <CommandStyle(Style.ScriptRunner)> _
    Public Class AdjustOrthoticToBlank
        Inherits Rhino.Commands.Command

        ''' <summary>
        ''' Most recent instance, exposed through Instance.
        ''' </summary>
        Shared _AdjustOrthoticToBlank As AdjustOrthoticToBlank
        Public Sub New()
            _AdjustOrthoticToBlank = Me

        End Sub

        Public Shared ReadOnly Property Instance() As AdjustOrthoticToBlank
            Get
                Return _AdjustOrthoticToBlank
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "adjust_orthotic_to_blank"
            End Get
        End Property

        ''' <summary>
        ''' May offer a rescan and reposition, then reads width, length, heel and the six
        ''' width-percentage settings. It returns Success without further changes.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result


            Dim usingEnterKeyToSubmitAnswer As Boolean = (GetHardCodedSettingsBoolean("MainCommands.watch3DMouseInSolnetiaScript"))

            If (Test_if_commands_can_be_started_NEW()) = False Then
                Return Result.Cancel
            Else
                Dim BrariRexCommand As BrariRexPlugIn = BrariRexPlugIn.Instance
                BrariRexCommand.m_UserControl.CheckableButton3.Enabled = False
            End If

            Dim WindowState As Integer
            Dim myFootWidth As Double

            Dim myCurrentFootLength As Double

            Dim myFootHeelDrop01 As Double

            Dim thePreviousParameterMaskColor As System.Drawing.Color = ParameterMaskColor

            Dim thePreviousMmPerTick As Double = mmPerTick

            Dim gdblPercentChange6 As Double
            Dim gdblPercentChange5 As Double
            Dim gdblPercentChange4 As Double
            Dim gdblPercentChange3 As Double
            Dim gdblPercentChange2 As Double
            Dim gdblPercentChange1 As Double

            Dim lastPercentOfFootBodyLength As Integer

            Dim myCurrentArchGradientFraction As Double

            ' Last, bottom and insert all come from the same siFoot index.
            Dim theBlank As Last = GetLast(siFoot)

            Dim theOrthotic As Bottom = GetBottom(siFoot)

            Dim goCSuperSub As Insert = GetInsert(siFoot)

            Dim thePCAD As DocumentSettings = CurrentPCADSettings(doc)

            Dim thePctOftheCurrentLast As Double

            Dim blnAdjustScan As Boolean
            ' The rescan prompt appears only when the 3D mouse library did not initialize.
            Dim bln3dMouseActive = BrariRexPlugIn.Instance.blnNavLibSuccessfullyInitialized
            Dim i As Integer
            Dim slotStr As String

            If FitsExist() = 0 Then
                MsgBox("No Fit Data is available.")
                Return Result.Cancel
            End If

            ' setup basic settings based on how the user had things set in command sequence

            BrariRex_UseEnterKeyToSubmitAnswer = usingEnterKeyToSubmitAnswer
            mmPerTick = GetHardCodedSettingsDouble("Slider.mmPerTick")
            ParameterMaskColor = GetHardCodedSettingsColor("ParameterBar.ColorEnabledFitParameters")
            ' An integer percentage and an arch gradient fraction are both read from
            ' FitCustomization settings.
            lastPercentOfFootBodyLength = GetHardCodedSettingsInteger("FitCustomization.LastPercentOfFootBodyLength")
            myCurrentArchGradientFraction = GetHardCodedSettingsDouble("FitCustomization.CustomFitGradientArchFraction")
            blnAdjustScan = True

            '------- react to user to rescan
            If bln3dMouseActive = False Then

                ' WindowState is a local that is never assigned, so it is 0 here and the main form
                ' is always set to state 2 before the prompt.
                If WindowState <> 2 Then
                    UiManager.SetMainFormWindowState(2)
                End If

                If (MsgBox("Do you want to rescan? ", vbYesNo) = MsgBoxResult.Yes) Then
                    ' Answering Yes repositions using the orthotic's plane with offset 0, passing
                    ' a fresh bottom and last, and then ends the command as Cancel.
                    AdjustPosition(theOrthotic.Plane, 0, GetBottom(siFoot), GetLast(siFoot))
                    UiManager.SetMainFormWindowState(2)
                    Return Result.Cancel
                End If

            End If

            '---------------------------------------------------------------------------------------------------
            If GetHardCodedSettingsBoolean("CornerHeels.Enable") = True Then
                'Do nothing
            Else
                'setup vars to make the math work easily.

                myFootWidth = ReturnLastWidth(theBlank)

                ' These reads happen only when corner heels are disabled.
                myCurrentFootLength = GetFootLength(theBlank)

                myFootHeelDrop01 = ReturnLastHeel(theBlank)

                ' Six width-change percentages, read from six and down to one.
                gdblPercentChange6 = GetHardCodedSettingsDouble("FitCustomization.myPercentChangeWidth-Six")
                gdblPercentChange5 = GetHardCodedSettingsDouble("FitCustomization.myPercentChangeWidth-Five")
                gdblPercentChange4 = GetHardCodedSettingsDouble("FitCustomization.myPercentChangeWidth-Four")
                gdblPercentChange3 = GetHardCodedSettingsDouble("FitCustomization.myPercentChangeWidth-Three")
                gdblPercentChange2 = GetHardCodedSettingsDouble("FitCustomization.myPercentChangeWidth-Two")
                gdblPercentChange1 = GetHardCodedSettingsDouble("FitCustomization.myPercentChangeWidth-One")
            End If

            Return Result.Success

        End Function

    End Class

    '##########################################################################################################################################################################################################################################

    <CommandStyle(Style.ScriptRunner)> _
    Public Class CopyObjectToMultiplePoints
        Inherits Rhino.Commands.Command

        Shared _CopyObjectToMultiplePoints As CopyObjectToMultiplePoints
        Public Sub New()
            _CopyObjectToMultiplePoints = Me

        End Sub

        Public Shared ReadOnly Property Instance() As CopyObjectToMultiplePoints
            Get
                Return _CopyObjectToMultiplePoints
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "copy_object_to_multiple_points"
            End Get
        End Property

        ''' <summary>
        ''' Fetches the bottom and saves the points picked, until the picks are cancelled, as the support
        ''' points for placing copies of it.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result


            ' Read but not applied anywhere else in this command.
            Dim usingEnterKeyToSubmitAnswer As Boolean = (GetHardCodedSettingsBoolean("MainCommands.watch3DMouseInSolnetiaScript"))
            'Test that anything is loaded into the work area to adjust? If we require Right shoe is loaded to run this command then this would be the place to
            'test and stop if it's not ready to go.

            If (Test_if_commands_can_be_started_NEW()) = False Then
                ' Cancels before the user-control button is touched.
                Return Result.Cancel
            Else
                Dim BrariRexCommand As BrariRexPlugIn = BrariRexPlugIn.Instance
                BrariRexCommand.m_UserControl.CheckableButton3.Enabled = False
            End If

            ' Per-document settings; their SupportSavedPoints list receives the picks.
            Dim thePCAD As DocumentSettings = CurrentPCADSettings(doc)

            Dim lastX As Double

            Dim OrthoticPoints As Vector3d
            Dim MyVar As Point
            Dim PartHold As String
            Dim ObjectNameToCopy As Object

            Dim pt As Point3d
            Dim gr As GetPoint
            Dim wBase As Point3d
            Dim wCount As Integer

            Dim windowOpen As Boolean = True
            Dim usingMultiplePoints As Boolean = True

            Dim preGetWindowsState As Integer
            Dim usingRMF As Boolean

            ' A constant that is declared and not referenced below.
            Const UPDATECS As Integer = 2 ' Make it call update CS before we even try 

            '####################################################################################################
            'who cares what is currently selected use the last id in memory
            Const foot As Integer = 0

            Dim theBottom As Object
            ' The constant equals foot, so the If below always runs.
            Const uiElementToUseForMoveID As Integer = foot

            ' GetBottom is called twice, once for each variable.
            If uiElementToUseForMoveID = foot Then ObjectNameToCopy = GetBottom(siFoot) : theBottom = GetBottom(siFoot)

            wCount = 0
            usingMultiplePoints = True
            ' loop over and over unless we cancel the loop with c or esc.
            thePCAD.SupportSavedPoints.Clear()
            gr = New GetPoint()
            ' Every Get that returns a point adds that point as a Vector3d. Any other result, such
            ' as Enter or Esc, ends the loop, and the list was cleared just before, so it holds
            ' only this run's picks.
            Do While gr.Get() = GetResult.Point
                pt = gr.Point()
                thePCAD.SupportSavedPoints.Add(New Vector3d(pt))
            Loop

            ' Get the information for part placement
            OrthoticPoints = thePCAD.SupportSavedPoints(+1)

            ' ##### START postitioning the bottom in the correct location
            myMessageBoxText = "at start of sub, so I can move the bottom to this location because sub place named part in CS location has a timing bug and I have not been able to sort it out easily."

            ' OrthoticPoints was read from index 1, the second pick, so at least two points must
            ' be picked for that list access to succeed.
            Return Result.Success

        End Function

    End Class

End Namespace
