' Defines the ImportFoot Rhino command, which loads a foot file chosen by the user into the state
' held by LoadLast and copies the foot's measurements into the panel and the measurement form.
' RunCommand first passes several guards on LoadLast, the document units and the selection, and
' each of them except the unit warning can end the command with a message. It then asks for a file
' and picks one of two import paths by matching the file name against two groups of table
' patterns. Both paths set the points path and spats on the last settings, show an option prompt
' and run two converter checks on the foot held by LoadLast. After a successful import it hides
' three solids and writes rounded foot measurements into the panel fields and into
' FootMeasurementForm, whose foot-type option is chosen from the foot's type value.
Imports BrariRex.BrariRex
Imports System.Windows.Forms
Imports Rhino.Commands
Imports Rhino
Imports Rhino.Input.Custom

Namespace BrariRex

''' <summary>
''' The Guid gives the command a fixed identity in Rhino, and the ScriptRunner style marks it as a
''' command that may run script commands itself.
''' </summary>
<System.Runtime.InteropServices.Guid("d964914d-2dca-4748-8f13-d13342e9101e"), _
 CommandStyle(Style.ScriptRunner)> _
Public Class ImportFoot
    Inherits Command

    Public Sub New()
        ' Rhino only creates one instance of each command class defined in a
        ' plug-in, so it is safe to store a refence in a static property.
        _instance = Me
    End Sub

    ''' <summary>The only instance of this command.</summary>
    Public Shared ReadOnly Property Instance() As ImportFoot
        Get
            Return _instance
        End Get
    End Property
    ''' <summary>
    ''' Backing field for Instance; it is Nothing until Rhino creates the command and runs the
    ''' constructor.
    ''' </summary>
    Private Shared _instance As ImportFoot

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "ImportFoot"
        End Get
    End Property

    ''' <summary>
    ''' Each early stop returns the Result cast from table integer 1, the file dialog check returns
    ''' the one cast from table integer 2, and reaching the end returns the one cast from table
    ''' integer 0.
    ''' </summary>
    Protected Overrides Function RunCommand( _
          ByVal doc As RhinoDoc, _
          ByVal mode As Commands.RunMode _
          ) As Result

        ' In a single-line If, both statements after the colon belong to Then, so the last is
        ' regenerated and the command returns only when the initialized flag, as 1 or 0, equals
        ' table integer 0; otherwise execution falls through.
        If If(IsLastInitialized(LoadLast), 1, 0) = DataTables.GetInt(0) Then RegenerateLast(LoadLast) : Return CType(DataTables.GetInt(1), Result)

        ' State is restored and the interface initialised before any check below reads the last
        ' settings.
        RestoreLast(LoadLast, DataTables.GetInt(0) <> 0)
        UserInterfaceInitializer(GetInterfaceSettings(LoadLast.m_UserControl), DataTables.GetInt(2) <> 0)

        ' GetLast can return Nothing, so the left/right test runs only when a last settings object
        ' exists; with none the command goes on.
        If GetLast(LoadLast) IsNot Nothing Then
            If LastLeftorRight(GetLast(LoadLast)) Then
                MsgBox(StringTable.Language(1103), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.Language(642))
                Return CType(DataTables.GetInt(1), Result)
            End If
        End If

        ' Or does not short-circuit, so both unit-system queries always run; the flag is set when
        ' either system's text differs from the table entry.
        Dim UnitCheck As Boolean = currUnitSystem(doc).ToString() <> StringTable.Language(658) _
            Or currUnitSystemScript(doc).ToString() <> StringTable.Language(658)

        Dim pd As Double = UnitDecimalCheck(doc)
        ' This only warns: after the message the import goes on whatever the units or decimal
        ' setting are.
        If UnitCheck Or pd.ToString() <> StringTable.Language(7717) Then
            MsgBox(StringTable.Language(7694), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.Language(642))
        End If

        ' Foot and path are set up in this order before the selection check and the file dialog,
        ' so they are already in place if the command stops later.
        FootInitializer(LoadLast)
        SetFoot(LoadLast, doc)
        PathInitializer(LoadLast)
        SetPathLast(doc.Views, LoadPath(LoadLast))
        SetPathlastCheck(LoadLast, DataTables.GetInt(0) <> 0)

        Reset()
        ' And does not short-circuit, so both conditions are evaluated; the command stops only
        ' when the deselect check holds and the selection flag equals table integer 0.
        If CheckDeselectPoints(doc) And If(IsSolnetiaSelected(doc), 1, 0) = DataTables.GetInt(0) Then
            MsgBox(StringTable.Language(7331), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.Language(642))
            Return CType(DataTables.GetInt(1), Result)
        End If

        InitiatePath(LoadLast, GetViewSource())

        Dim fp1 As OpenFileDialog = ReturnOFDObject()
        Dim dr As DialogResult = ShowFileDialog(fp1)
        ' The dialog result is compared as an integer with table integer 2, and the command
        ' returns when that equality flag matches table integer 0, before the inside-foot mode or
        ' any points path is set.
        If If(CInt(dr) = DataTables.GetInt(2), 1, 0) = DataTables.GetInt(0) Then
            Return CType(DataTables.GetInt(2), Result)
        End If
        Dim fn As String = GetFileName(fp1)

        'Switch IFL ON
        SetInsideFoot_Last(GetLast(LoadLast), GetInsideFootMode())

        'Check Isoin or Standard
        If PathFileMatch(fn, StringTable.Language(7316)) Or PathFileMatch(fn, StringTable.Language(7210)) Or PathFileMatch(fn, StringTable.Language(6727)) Or PathFileMatch(fn, StringTable.Language(11220)) Then
            ' First group of file-name patterns: the points path is set from one table entry, then
            ' the spats are chosen from the loaded points path file read back from the last
            ' settings, so a loaded file equal to entry 11023 gives entry 10424 and any other
            ' gives 14750.
            SetFootPointsPathFile(GetPointsPath(GetLast(LoadLast)), StringTable.Language(11049))
            If GetLoadedFootPointsPathFile(GetLast(LoadLast)) = StringTable.Language(11023) Then
                SetSpats(GetLast(LoadLast), StringTable.Language(10424))
            Else
                SetSpats(GetLast(LoadLast), StringTable.Language(14750))
            End If
            Dim lastSettings As DocumentSettings = GetLast(LoadLast)
            Dim ballOption As Boolean = GetBallOption(lastSettings)
            ' ballOption is passed by reference; whatever it holds after the prompt is written
            ' back by SetBallOption and is read again when importbol is derived.
            Rhino.Input.RhinoGet.GetBool(StringTable.Language(14822), DataTables.GetInt(0) <> 0, StringTable.Language(14626), StringTable.Language(14652), ballOption)
            SetBallOption(lastSettings, ballOption)
            Dim gr As New GetOption
            ImportFootDialogBox(gr, StringTable.Language(14706))
            Dim optionlist As New OptionToggle(DataTables.GetInt(2) <> 0, StringTable.Language(14686), StringTable.Language(14675))
            AddFootOptionToggle(gr, StringTable.Language(14677), optionlist)
            ' Acquire is repeated while its result, as an integer, equals table integer 1, and any
            ' other result leaves the loop, so the toggle in optionlist holds the final choice
            ' when GetToggleValue reads it.
            While True
                Dim res As Rhino.Input.GetResult = Acquire(gr)
                If CInt(res) = DataTables.GetInt(1) Then
                    Continue While
                End If
                Exit While
            End While

            Dim ballimport As Boolean = GetToggleValue(optionlist)

            ' The converter is checked against the chosen file before the foot is converted; when
            ' its flag matches table integer 0 the command stops with a message and no solids are
            ' hidden.
            If If(MatchConverterBall(GetFoot(LoadLast), doc, fn), 1, 0) = DataTables.GetInt(0) Then
                MsgBox(StringTable.Language(14258), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.Language(642))
                Return CType(DataTables.GetInt(1), Result)
            End If

            ' importbol starts from table integer 2 and is replaced by table integer 0 when the
            ' stored ball option is set, so it follows the answer given at the GetBool prompt.
            Dim importbol As Boolean = DataTables.GetInt(2) <> 0
            If GetBallOption(GetLast(LoadLast)) Then importbol = DataTables.GetInt(0) <> 0

            Dim toggleval As Boolean = DataTables.GetInt(0) <> 0

            ' The user is asked only for these two loaded points path files; an answer equal to
            ' table integer 7 changes toggleval from its table-0 start to table integer 2, and for
            ' other files it keeps the start value.
            If GetLoadedFootPointsPathFile(GetLast(LoadLast)) = StringTable.Language(11023) Or GetLoadedFootPointsPathFile(GetLast(LoadLast)) = StringTable.Language(10424) Then
                Dim bt As MsgBoxResult
                bt = MsgBox(StringTable.Language(14239), CType(DataTables.GetInt(5), MsgBoxStyle), StringTable.Language(642))
                If CInt(bt) = DataTables.GetInt(7) Then
                    toggleval = DataTables.GetInt(2) <> 0
                End If
            End If

            ' MatchConvertibleFoot receives both flags worked out above; a result matching table
            ' integer 0 stops the command with its own message.
            If If(MatchConvertibleFoot(GetFoot(LoadLast), doc, importbol, toggleval), 1, 0) = DataTables.GetInt(0) Then
                MsgBox(StringTable.Language(14286), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.Language(642))
                Return CType(DataTables.GetInt(1), Result)
            End If

        ElseIf PathFileMatch(fn, StringTable.Language(14178)) Or PathFileMatch(fn, StringTable.Language(13990)) Or PathFileMatch(fn, StringTable.Language(14008)) Or PathFileMatch(fn, StringTable.Language(14013)) Or PathFileMatch(fn, StringTable.Language(13958)) Then
            ' The second group mirrors the first with the spats choice reversed: a loaded points
            ' path file equal to entry 14750 gives 10424 and any other gives 11023; there is no
            ' ball prompt, and MatchConverter then MatchConvert replace the ball variants.
            SetFootPointsPathFile(GetPointsPath(GetLast(LoadLast)), StringTable.Language(13840))
            If GetLoadedFootPointsPathFile(GetLast(LoadLast)) = StringTable.Language(14750) Then
                SetSpats(GetLast(LoadLast), StringTable.Language(10424))
            Else
                SetSpats(GetLast(LoadLast), StringTable.Language(11023))
            End If
            Dim gr As New GetOption
            ImportFootDialogBox(gr, StringTable.Language(14706))
            Dim optionlist As New OptionToggle(DataTables.GetInt(2) <> 0, StringTable.Language(14686), StringTable.Language(14675))
            AddFootOptionToggle(gr, StringTable.Language(14677), optionlist)
            While True
                Dim res As Rhino.Input.GetResult = Acquire(gr)
                If CInt(res) = DataTables.GetInt(1) Then
                    Continue While
                End If
                Exit While
            End While
            Dim ballimport As Boolean = GetToggleValue(optionlist)
            If If(MatchConverter(GetFoot(LoadLast), doc, fn), 1, 0) = DataTables.GetInt(0) Then
                MsgBox(StringTable.Language(14258), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.Language(642))
                Return CType(DataTables.GetInt(1), Result)
            End If
            If If(MatchConvert(GetFoot(LoadLast), doc), 1, 0) = DataTables.GetInt(0) Then
                MsgBox(StringTable.Language(14286), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.Language(642))
                Return CType(DataTables.GetInt(1), Result)
            End If
        Else
            ' A file name matching neither group ends the command with a message, after the
            ' inside-foot mode has already been switched.
            MsgBox(StringTable.Language(13623), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.Language(642))
            Return CType(DataTables.GetInt(1), Result)
        End If

        ' Reached only after a successful import from either group; heel display and path check
        ' are set before the solids are hidden.
        SetShowHeel_last(GetLast(LoadLast), DataTables.GetInt(2) <> 0)
        SetPathlastCheck(LoadLast, DataTables.GetInt(0) <> 0)

        'Turn off DiamondSolid
        SetObjectFlag(GetDiamondSolid_Last(GetLast(LoadLast)), DataTables.GetInt(2) <> 0)
        TurnOff(GetDiamondSolid_Last(GetLast(LoadLast)))
        ' As with the diamond solid above, each solid gets its flag set from table integer 2
        ' before it is turned off: diamond list, then leather.
        SetObjectFlag(GetDiamondListSolid_Last(GetLast(LoadLast)), DataTables.GetInt(2) <> 0)
        TurnOff(GetDiamondListSolid_Last(GetLast(LoadLast)))
        SetObjectFlag(GetLeatherSolid_Last(GetLast(LoadLast)), DataTables.GetInt(2) <> 0)
        TurnOff(GetLeatherSolid_Last(GetLast(LoadLast)))

        ' Panel fields 01 to 12 take foot measures 01 to 12 in the same order, each rounded with
        ' table integer 2 as the rounding argument and formatted before CorrectScriptInitializer
        ' writes it.
        Dim importedFoot As Foot = GetFoot(LoadLast)
        Dim panel As BrariRexPanel = LoadLast.m_UserControl
        CorrectScriptInitializer(PanelField01(panel), FormatValue(RoundValue(FootMeasure01(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField02(panel), FormatValue(RoundValue(FootMeasure02(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField03(panel), FormatValue(RoundValue(FootMeasure03(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField04(panel), FormatValue(RoundValue(FootMeasure04(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField05(panel), FormatValue(RoundValue(FootMeasure05(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField06(panel), FormatValue(RoundValue(FootMeasure06(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField07(panel), FormatValue(RoundValue(FootMeasure07(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField08(panel), FormatValue(RoundValue(FootMeasure08(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField09(panel), FormatValue(RoundValue(FootMeasure09(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField10(panel), FormatValue(RoundValue(FootMeasure10(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField11(panel), FormatValue(RoundValue(FootMeasure11(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(PanelField12(panel), FormatValue(RoundValue(FootMeasure12(importedFoot), DataTables.GetInt(2))))
        ' The active viewport is refreshed and the views redrawn once the panel is filled, before
        ' the measurement form is loaded.
        RefreshViewport(GetActiveViewport(GetActiveView(doc.Views)))
        doc.Views.Redraw()

        ' Form fields do not follow the measure numbers: field 03 takes measure 13, field 10 takes
        ' measure 08 and field 18 takes measure 04, so reordering these lines changes what each
        ' form box shows.
        Dim fm As FootMeasurementForm = LoadFootMeasurement()
        CorrectScriptInitializer(MeasureField01(fm), FormatValue(RoundValue(FootMeasure01(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField02(fm), FormatValue(RoundValue(FootMeasure03(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField03(fm), FormatValue(RoundValue(FootMeasure13(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField04(fm), FormatValue(RoundValue(FootMeasure14(importedFoot), DataTables.GetInt(2))))
        ' Measure 15 is multiplied by table double 120 before rounding, so a measure of m shows as
        ' m times that factor.
        CorrectScriptInitializer(MeasureField05(fm), FormatValue(RoundValue(FootMeasure15(importedFoot) * DataTables.GetDouble(120), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField06(fm), FormatValue(RoundValue(FootMeasure07(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField07(fm), FormatValue(RoundValue(FootMeasure10(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField08(fm), FormatValue(RoundValue(FootMeasure16(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField09(fm), FormatValue(RoundValue(FootMeasure09(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField10(fm), FormatValue(RoundValue(FootMeasure08(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField11(fm), FormatValue(RoundValue(FootMeasure11(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField12(fm), FormatValue(RoundValue(FootMeasure12(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField13(fm), FormatValue(RoundValue(FootMeasure05(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField02(fm), FormatValue(RoundValue(FootMeasure03(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField14(fm), FormatValue(RoundValue(FootMeasure06(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField15(fm), FormatValue(RoundValue(FootMeasure17(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField16(fm), FormatValue(RoundValue(FootMeasure18(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField17(fm), FormatValue(RoundValue(FootMeasure19(importedFoot), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField18(fm), FormatValue(RoundValue(FootMeasure04(importedFoot), DataTables.GetInt(2))))
        ' Measure 20 is scaled by the ratio of table doubles 32 and 31, and measure 02 on the next
        ' line is rounded with RoundWhole instead of the shared rounding argument.
        CorrectScriptInitializer(MeasureField19(fm), FormatValue(RoundValue(FootMeasure20(importedFoot) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))))
        CorrectScriptInitializer(MeasureField20(fm), FormatValue(RoundWhole(FootMeasure02(importedFoot))))
        ' The foot-type value is compared with table doubles 13, 21, 1 and 58 in turn to pick one
        ' of four options; a value matching none of them falls to option 3, the same option as the
        ' third case.
        If FootTypeValue(GetFoot(LoadLast)) = DataTables.GetDouble(13) Then
            SetChecked(MeasureOption1(fm), DataTables.GetInt(2) <> 0)
        ElseIf FootTypeValue(GetFoot(LoadLast)) = DataTables.GetDouble(21) Then
            SetChecked(MeasureOption2(fm), DataTables.GetInt(2) <> 0)
        ElseIf FootTypeValue(GetFoot(LoadLast)) = DataTables.GetDouble(1) Then
            SetChecked(MeasureOption3(fm), DataTables.GetInt(2) <> 0)
        ElseIf FootTypeValue(GetFoot(LoadLast)) = DataTables.GetDouble(58) Then
            SetChecked(MeasureOption4(fm), DataTables.GetInt(2) <> 0)
        Else
            SetChecked(MeasureOption3(fm), DataTables.GetInt(2) <> 0)
        End If
        ' The form is redrawn with the dialog owner once all its fields and the option are set.
        RedrawMeasureForm(fm, GetDialogOwner())

        Return CType(DataTables.GetInt(0), Result)
    End Function

End Class

End Namespace
