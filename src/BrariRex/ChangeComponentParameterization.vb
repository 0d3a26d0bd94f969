' Implements a Rhino command that changes how the plug-in's current component is parameterized. It
' first passes three gates: plug-in readiness, a setting compared through tis, and a
' document-settings busy check. It then prompts for a numeric style and validates it against -1
' and a fixed set of table entries. It maps the style to a curve option and flag on the component.
' For some resulting curve kinds it prompts again for a knot style.
Namespace BrariRex
    Public Class ChangeComponentParameterization
        Inherits Rhino.Commands.Command

        ''' <summary>
        ''' The constructor overwrites this shared field, so Instance returns the most recently
        ''' constructed command, or Nothing before any is created.
        ''' </summary>
        Private Shared _instance As ChangeComponentParameterization

        Public Sub New()
            _instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As ChangeComponentParameterization
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return StringTable.sus(25553)
            End Get
        End Property

        Protected Overrides Function RunCommand(doc As Rhino.RhinoDoc, mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
            ' When the readiness check fails, taw is called on the plug-in and the command returns
            ' the Result cast from table entry 1 without touching any component.
            Dim notReady As Boolean = Not SingletonHolder471.tau(SingletonHolder455.GetPlugIn())
            If notReady Then
                SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
                Return CType(DataTables.GetInt(1), Rhino.Commands.Result)
            End If

            ' If the tis result differs from table entry 0, the command stops here and returns
            ' Success, not the failure value used by the other gates.
            Dim differs As Boolean = SingletonHolder574.tis(SingletonHolder573.tiq(SingletonHolder455.GetPlugIn()), StringTable.sus(25357), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0)
            If differs Then
                Return Rhino.Commands.Result.Success
            End If

            ' tay and tbc run before the busy check, so their effect stays even when the command
            ' then stops on the busy branch.
            SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), DataTables.GetInt(0) <> 0)
            SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), DataTables.GetInt(2) <> 0)
            Dim busy As Boolean = SingletonHolder477.tbg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()))
            If busy Then
                SingletonHolder478.tbi(StringTable.sus(25350), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.sus(25468))
                Return CType(DataTables.GetInt(1), Rhino.Commands.Result)
            End If

            Dim component As Bottom = SingletonHolder535.tfs(SingletonHolder455.GetPlugIn())
            Dim style As Integer = DataTables.GetInt(2)
            ' The prompt works on a Double seeded with the default style from table entry 2, and
            ' value is reread afterwards, so the entered number is expected to come back through
            ' it.
            Dim value As Double = style
            ParameterPrompt.wgg(StringTable.sus(25425), DataTables.GetInt(0) <> 0, value, DataTables.GetDouble(43), DataTables.GetDouble(29))
            ' tai rounds to the nearest whole number (half to even), so 2.7 becomes 3 and -1.2
            ' becomes -1 before the check below.
            style = CInt(Fix(SingletonHolder465.tai(value)))

            ' The VB And here does not short-circuit, so every comparison runs; a style passes
            ' only if it equals -1 or one of table entries 0, 2, 4, 1, 11 and 24, and any other
            ' value shows a message and returns Success.
            Dim invalid As Boolean = style <> DataTables.GetInt(0) And style <> -1 And style <> DataTables.GetInt(2) And style <> DataTables.GetInt(4) And style <> DataTables.GetInt(1) And style <> DataTables.GetInt(11) And style <> DataTables.GetInt(24)
            If invalid Then
                SingletonHolder478.tbi(StringTable.sus(25150), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.sus(25468))
                Return Rhino.Commands.Result.Success
            End If

            ' -1 is handled on its own: it only calls wgi with the table-0 flag and returns, so
            ' the kind check and the knot prompt are skipped.
            If style = -1 Then
                CurveFlagSetter.wgi(component, DataTables.GetInt(0) <> 0)
                Return CType(DataTables.GetInt(0), Rhino.Commands.Result)
            End If

            ' Each branch pairs one table Double for wgk with the same table-2 flag for wgi; a
            ' style that passed validation through entry 1 has no branch, so it reaches the kind
            ' check with the component unchanged.
            If style = DataTables.GetInt(0) Then
                CurveOptionSetter.wgk(component, DataTables.GetDouble(13))
                CurveFlagSetter.wgi(component, DataTables.GetInt(2) <> 0)
            ElseIf style = DataTables.GetInt(2) Then
                CurveOptionSetter.wgk(component, DataTables.GetDouble(21))
                CurveFlagSetter.wgi(component, DataTables.GetInt(2) <> 0)
            ElseIf style = DataTables.GetInt(4) Then
                CurveOptionSetter.wgk(component, DataTables.GetDouble(1))
                CurveFlagSetter.wgi(component, DataTables.GetInt(2) <> 0)
            ElseIf style = DataTables.GetInt(11) Then
                CurveOptionSetter.wgk(component, DataTables.GetDouble(24))
                CurveFlagSetter.wgi(component, DataTables.GetInt(2) <> 0)
            ElseIf style = DataTables.GetInt(24) Then
                CurveOptionSetter.wgk(component, DataTables.GetDouble(9))
                CurveFlagSetter.wgi(component, DataTables.GetInt(2) <> 0)
            End If

            ' Four table Doubles are compared, three of which are the values set by the first
            ' three branches above; entry 58 is not set anywhere in this command.
            If CurveKind.tja(component) = DataTables.GetDouble(13) Or CurveKind.tja(component) = DataTables.GetDouble(21) Or CurveKind.tja(component) = DataTables.GetDouble(1) Or CurveKind.tja(component) = DataTables.GetDouble(58) Then
                Dim knotStyle As Integer = DataTables.GetInt(2)
                value = knotStyle
                SingletonHolder459.szw(StringTable.sus(24961), DataTables.GetInt(0) <> 0, value)
                knotStyle = CInt(Fix(SingletonHolder465.tai(value)))

                ' Four entries pass validation, but only entries 0 and 2 lead to a vrg call below,
                ' so entries 4 and 1 end the command without further changes.
                Dim knotInvalid As Boolean = knotStyle <> DataTables.GetInt(0) And knotStyle <> DataTables.GetInt(2) And knotStyle <> DataTables.GetInt(4) And knotStyle <> DataTables.GetInt(1)
                If knotInvalid Then
                    SingletonHolder478.tbi(StringTable.sus(25150), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.sus(25468))
                    Return Rhino.Commands.Result.Success
                End If

                If knotStyle = DataTables.GetInt(0) Then
                    CurveSetter.vrg(component, DataTables.GetDouble(13))
                ElseIf knotStyle = DataTables.GetInt(2) Then
                    CurveSetter.vrg(component, DataTables.GetDouble(21))
                End If
            End If

            ' Reaching the end, even with no branch taken, returns the Result cast from table
            ' entry 0.
            Return CType(DataTables.GetInt(0), Rhino.Commands.Result)
        End Function
    End Class
End Namespace
