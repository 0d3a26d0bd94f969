' Implements a Rhino command that edits the plug-in's active Last object through a fixed sequence
' of prompts. It uses the same readiness and busy gates as the component command. It then
' validates a numeric style and applies it with wgm. Next comes a chain of yes/no prompts, each
' seeded from the object's current state and written straight back. Turning one check on during
' the run can trigger a block that rescales several values. A final text prompt, seeded from whu,
' is handed to ClipboardWriter.Write.
Namespace BrariRex
    <System.Runtime.InteropServices.Guid("782c5e69-5268-4329-9220-5cb10818ce31")>
    Public Class ChangeLastParameterization
        Inherits Rhino.Commands.Command

        Private Shared _instance As ChangeLastParameterization

        Public Sub New()
            _instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As ChangeLastParameterization
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return StringTable.sus(24850)
            End Get
        End Property

        Protected Overrides Function RunCommand(doc As Rhino.RhinoDoc, mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
            ' On failure, taw is called and the command returns the Result cast from table entry 1
            ' before any prompt.
            Dim notReady As Boolean = Not SingletonHolder471.tau(SingletonHolder455.GetPlugIn())
            If notReady Then
                SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
                Return CType(DataTables.GetInt(1), Rhino.Commands.Result)
            End If

            SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), DataTables.GetInt(0) <> 0)
            Dim userButton As System.Windows.Forms.Control = SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl)
            SingletonHolder475.tbc(userButton, DataTables.GetInt(2) <> 0)
            ' Here the busy check follows tay and tbc directly; this command has no tis gate
            ' before it.
            If SingletonHolder477.tbg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) Then
                SingletonHolder478.tbi(StringTable.sus(24755), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.sus(24769))
                Return CType(DataTables.GetInt(1), Rhino.Commands.Result)
            End If

            Dim component As Last = SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())
            Dim style As Integer = DataTables.GetInt(2)
            Dim value As Double = style
            SingletonHolder459.szw(StringTable.sus(30939), DataTables.GetInt(0) <> 0, value)
            style = CInt(Fix(SingletonHolder465.tai(value)))

            ' Accepted styles are -1 and table entries 2, 4, 5, 6 and 7; unlike the component
            ' command, -1 gets no special handling and goes to wgm like the rest.
            Dim invalid As Boolean = style <> -1 And style <> DataTables.GetInt(2) And style <> DataTables.GetInt(4) And style <> DataTables.GetInt(5) And style <> DataTables.GetInt(6) And style <> DataTables.GetInt(7)
            If invalid Then
                SingletonHolder478.tbi(StringTable.sus(30718), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.sus(24769))
                Return Rhino.Commands.Result.Success
            End If

            CurveParameterSetter.wgm(component, style)

            ' target and answer are reused by every block below: read the current state into
            ' answer, show a prompt with the same two option strings, then write answer back.
            Dim target As Last
            Dim answer As Boolean

            target = component
            answer = CurveAnalyzer.uzd(target)
            PromptReader.vrk(StringTable.sus(30672), DataTables.GetInt(2) <> 0, StringTable.sus(30681), StringTable.sus(30684), answer)
            ParameterApplier.Apply(target, answer)

            ' The check state is saved before its prompt so the adjust test can tell whether this
            ' run turned it on.
            Dim wasChecked As Boolean = CurveCheck.wgq(component)
            target = component
            answer = CurveCheck.wgq(target)
            PromptReader.vrk(StringTable.sus(30669), DataTables.GetInt(2) <> 0, StringTable.sus(30681), StringTable.sus(30684), answer)
            ParameterWriter.vvw(target, answer)

            ' And evaluates every operand, so tis runs whenever this line is reached; adjust is
            ' true only for an off-to-on change of the check together with tis equal to table
            ' entry 0.
            Dim adjust As Boolean = Not wasChecked And CurveCheck.wgq(component) And SingletonHolder574.tis(SingletonHolder573.tiq(SingletonHolder455.GetPlugIn()), StringTable.sus(30496), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0)
            If adjust Then
                ' The first three setters get fixed table Doubles, while the next three scale the
                ' current values.
                CurveNameSetter.wgs(component, DataTables.GetDouble(69))
                CurveLabelSetter.wgu(component, DataTables.GetDouble(70))
                CurveTagSetter.wgw(component, DataTables.GetDouble(71))
                ' Each product scales a current value, e.g. a wgy value of 2 and a GetLength of 5
                ' pass 10 to wha.
                CurveDomainSetter.wha(component, CurveDomainReader.wgy(component) * SingletonHolder468.GetLength(component))
                CurveLengthSetter.whe(component, CurveLengthReader.whc(component) * CurveScaleReader.uyr(component))
                CurveWeightSetter.whi(component, CurveWeightReader.whg(component) * SingletonHolder468.GetLength(component))
            End If

            target = component
            answer = CurveMeasurer.whk(target)
            PromptReader.vrk(StringTable.sus(30484), DataTables.GetInt(2) <> 0, StringTable.sus(30681), StringTable.sus(30684), answer)
            CurveMover.whm(target, answer)

            target = component
            answer = CurveClassifier.tje(target)
            PromptReader.vrk(StringTable.sus(30567), DataTables.GetInt(2) <> 0, StringTable.sus(30681), StringTable.sus(30684), answer)
            CurveExtender2.who(target, answer)

            ' tje is read again after who has applied the answer, so the extra prompt below
            ' depends on what the user just chose.
            Dim classified As Boolean = CurveClassifier.tje(component)
            If classified Then
                target = component
                answer = CurveReader.whq(target)
                PromptReader.vrk(StringTable.sus(30539), DataTables.GetInt(2) <> 0, StringTable.sus(30681), StringTable.sus(30684), answer)
                CurveWriter.Apply(target, answer)
            End If

            Dim styleText As String
            target = component
            styleText = CurveStyleReader.whu(target)
            ' The text prompt is seeded with whu's result, and whatever text comes back goes to
            ' ClipboardWriter.Write.
            TextInput.tow(StringTable.sus(30342), DataTables.GetInt(0) <> 0, styleText)
            ClipboardWriter.Write(target, styleText)

            ' Every path that gets past validation returns the Result cast from table entry 0.
            Return CType(DataTables.GetInt(0), Rhino.Commands.Result)
        End Function
    End Class
End Namespace
