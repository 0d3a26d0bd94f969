' Defines the ImportParameters Rhino command, which reads an imported last, insert and bottom into
' name-to-value dictionaries and writes the chosen group back onto the shape objects held by
' LoadLast. RunCommand first passes guards on the last's initialization, unit, side and selection,
' then asks for an integer menu choice that decides which dictionaries are applied. All four
' dictionaries are filled on every run, but only the blocks whose menu test matches set
' properties, by name through CallByName. Redraw is switched off around the work, and script
' commands run before the parsing and after the refresh steps.
Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino
Imports Rhino.Input.Custom
Imports System.Windows.Forms

Namespace BrariRex

''' <summary>
''' ScriptRunner style is what lets RunScriptCommand run other commands from inside this command.
''' </summary>
<System.Runtime.InteropServices.Guid("f2270708-ecda-450c-bccb-28b03ba343ea"), _
 CommandStyle(Style.ScriptRunner)> _
Public Class ImportParameters
    Inherits Command

    Public Sub New()
        ' Rhino only creates one instance of each command class defined in a
        ' plug-in, so it is safe to store a refence in a static property.
        _instance = Me
    End Sub

    ''' <summary>The only instance of this command.</summary>
    Public Shared ReadOnly Property Instance() As ImportParameters
        Get
            Return _instance
        End Get
    End Property
    Private Shared _instance As ImportParameters

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "ImportParameters"
        End Get
    End Property

    Protected Overrides Function RunCommand( _
        ByVal doc As RhinoDoc, _
        ByVal mode As Commands.RunMode _
        ) As Result

        ' The colon joins both statements to Then, so regeneration and return happen only when the
        ' initialized flag matches table integer 0.
        If If(IsLastInitialized(LoadLast), 1, 0) = DataTables.GetInt(0) Then RegenerateLast(LoadLast) : Return CType(DataTables.GetInt(1), Result)

        ' A unit other than table entry 262 leaves through Exit Function, which returns the zero
        ' value of Result, without restoring the last or showing any message.
        If GetUnit(LoadLast) <> StringTable.Language(262) Then
            Exit Function
        Else
            RestoreLast(LoadLast, DataTables.GetInt(0) <> 0)
        End If
        UserInterfaceInitializer(GetInterfaceSettings(LoadLast.m_UserControl), DataTables.GetInt(2) <> 0)

        If LastLeftorRight(GetLast(LoadLast)) Then
            MsgBox(StringTable.Language(283), CType(DataTables.GetInt(0), MsgBoxStyle))
            Return CType(DataTables.GetInt(1), Result)
        End If

        ' And evaluates all three checks, and the warning and stop happen only when each flag, as
        ' 1 or 0, equals table integer 0.
        If If(DetailHuntingLastGeneration(doc), 1, 0) = DataTables.GetInt(0) And If(IsSolnetiaSelected(doc), 1, 0) = DataTables.GetInt(0) And If(CheckDeselectPoints(doc), 1, 0) = DataTables.GetInt(0) Then
            MsgBox(StringTable.Language(170), CType(DataTables.GetInt(0), MsgBoxStyle))
            Return CType(DataTables.GetInt(1), Result)
        Else
            Dim keepCurve As Boolean
            Dim iMenu2 As Integer = DataTables.GetInt(2)
            ' iMenu2 starts at table integer 2 as the prompt default; a non-success result is
            ' returned before redraw is turned off.
            Dim iOption As Rhino.Commands.Result = Rhino.Input.RhinoGet.GetInteger(StringTable.Language(181),
                DataTables.GetInt(0) <> 0,
                iMenu2)
            If iOption <> Rhino.Commands.Result.Success Then Return iOption
            ' keepCurve stays False unless the menu value is one of the two that also run the
            ' last-parameter block below.
            If iMenu2 = DataTables.GetInt(2) Or iMenu2 = DataTables.GetInt(1) Then
                Rhino.Input.RhinoGet.GetBool(StringTable.Language(58), DataTables.GetInt(0) <> 0, StringTable.Language(25), StringTable.Language(7382), keepCurve)
            End If

            ' Redraw stays off from here until the refresh steps below, so the views are not
            ' redrawn after each property write.
            SetRedrawEnabled(doc.Views, DataTables.GetInt(0) <> 0)
            SetImportMode(LoadLast, DataTables.GetInt(2) <> 0)
            RunScriptCommand(StringTable.Language(7002), DataTables.GetInt(2) <> 0)
            RunScriptCommand(StringTable.Language(6995), DataTables.GetInt(2) <> 0)
            PointsSearch(GetImportSource(LoadLast), GetImportedLast(LoadLast), GetImportedInsert(LoadLast))
            PrepareImportedLast(GetImportedLast(LoadLast))
            ConvertInsertCurves(GetImportedInsert(LoadLast), GetImportedLast(LoadLast))
            ConvertBottomCurves(GetImportedBottom(LoadLast), GetImportedLast(LoadLast))
            ' All four dictionaries are filled on every run, whatever the menu choice; they are
            ' only read in the blocks below.
            Dim lastDimensions As New Dictionary(Of String, Double)
            CollectDimensions(GetImportedLast(LoadLast), lastDimensions)
            Dim lastParameters As New Dictionary(Of String, Double)
            LookupParameters(GetImportedLast(LoadLast), lastParameters)
            Dim insertParameters As New Dictionary(Of String, Double)
            CollectInsertParameters(GetImportedInsert(LoadLast), insertParameters)
            Dim bottomParameters As New Dictionary(Of String, Double)
            FillBottomParameters(GetImportedBottom(LoadLast), bottomParameters)

            If iMenu2 = DataTables.GetInt(2) Or iMenu2 = DataTables.GetInt(1) Then
                RemoveLastEntities(GetLastShape(LoadLast))
                ' The curve parameter is saved before the imported values are written, so it can
                ' be put back afterwards when keepCurve matches table integer 0.
                Dim curveParameter As Double = GetLastParameter(GetLastShape(LoadLast))
                ' CallByName sets, with the call type cast from table integer 9, the member named
                ' by each key; an entry is applied only when its equality test against table
                ' double 13 matches table integer 0, and a key that names no member fails at run
                ' time.
                For Each entry As KeyValuePair(Of String, Double) In lastParameters
                    If If(entry.Value = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                        CallByName(GetLastShape(LoadLast), entry.Key, CType(DataTables.GetInt(9), CallType), entry.Value)
                    End If
                Next
                If If(keepCurve, 1, 0) = DataTables.GetInt(0) Then SetCurveParameter(GetLastShape(LoadLast), curveParameter)
            End If
            ' A menu value equal to table integer 1 runs both this block and the one above,
            ' parameters first, so a key present in both dictionaries ends with its dimension
            ' value.
            If iMenu2 = DataTables.GetInt(4) Or iMenu2 = DataTables.GetInt(1) Then
                HideLastEntities(GetLastShape(LoadLast))
                For Each entry As KeyValuePair(Of String, Double) In lastDimensions
                    If If(entry.Value = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                        CallByName(GetLastShape(LoadLast), entry.Key, CType(DataTables.GetInt(9), CallType), entry.Value)
                    End If
                Next
            End If
            ' Insert and bottom blocks each answer to a single menu value and write to their own
            ' objects rather than to the last shape.
            If iMenu2 = DataTables.GetInt(5) Then
                WriteInsertSections(GetInsert(LoadLast))
                For Each entry As KeyValuePair(Of String, Double) In insertParameters
                    If If(entry.Value = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                        CallByName(GetInsert(LoadLast), entry.Key, CType(DataTables.GetInt(9), CallType), entry.Value)
                    End If
                Next
            End If
            If iMenu2 = DataTables.GetInt(6) Then
                WriteBottomCurves(GetBottom(LoadLast))
                For Each entry As KeyValuePair(Of String, Double) In bottomParameters
                    If If(entry.Value = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                        CallByName(GetBottom(LoadLast), entry.Key, CType(DataTables.GetInt(9), CallType), entry.Value)
                    End If
                Next
            End If

            ' Refresh runs for last, insert and bottom whichever block ran, then the closing
            ' script commands run and redraw is re-enabled before one full redraw.
            MarkLastEntities(GetLastShape(LoadLast))
            RefreshLast(GetLastShape(LoadLast))
            RefreshInsert(GetInsert(LoadLast))
            RefreshBottom(GetBottom(LoadLast))
            RunScriptCommand(StringTable.Language(6824), DataTables.GetInt(2) <> 0)
            RunScriptCommand(StringTable.Language(6846), DataTables.GetInt(2) <> 0)
            SetRedrawEnabled(doc.Views, DataTables.GetInt(2) <> 0)
            doc.Views.Redraw()
        End If

        Return CType(DataTables.GetInt(0), Result)
    End Function

End Class

End Namespace
