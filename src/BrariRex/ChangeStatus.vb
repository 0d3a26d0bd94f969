' Asks the user, in a fixed order, for four status flags: two on the last, one on the insert and
' one on the bottom. It is guarded like the other commands: sign-in, the command-run check that
' can end early with Success, and the CAD-file check. For each flag it reads the current value,
' builds a prompt from a string-table text, that value formatted, and a shared suffix, and asks
' through StatusPrompt.Ask. The answer is then written to the object fetched just before. Every
' answer is written back, even when it is unchanged.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input.Custom
Imports Rhino.Geometry

Namespace BrariRex
Public Class ChangeStatus
    Inherits Command

    Private Shared _instance As ChangeStatus
    Public Sub New()
        _instance = Me
    End Sub

    ''' <summary>The only instance of this command.</summary>
    Public Shared ReadOnly Property Instance() As ChangeStatus
        Get
            Return _instance
        End Get
    End Property

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "ChangeStatus"
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
        If Not SingletonHolder471.IsSignedIn(SingletonHolder455.GetPlugIn()) Then
            SingletonHolder472.ShowSignInWarning(SingletonHolder455.GetPlugIn())
            Return Result.Failure
        End If
        ' A nonzero result from the Run call returns Success without asking for any status.
        If SingletonHolder574.Run(SingletonHolder573.GetCommands(SingletonHolder455.GetPlugIn()), StringTable.GetString(25467), False) <> 0 Then
            Return Result.Success
        End If
        SingletonHolder473.SetTaskDialogMode(SingletonHolder455.GetPlugIn(), False)
        SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetPlugIn().m_UserControl), True)
        If SingletonHolder477.IsMissing(SingletonHolder476.GetCadFile(SingletonHolder455.GetPlugIn())) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(24580), MsgBoxStyle.OkOnly, StringTable.GetString(24701))
            Return Result.Failure
        End If

        Dim Status As Boolean

        Dim Last_Status_A As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())
        ' Each options array has two elements, with element 0 set to True and element 1 left at
        ' False; each prompt gets its own array.
        Dim Options_Last_A(1) As Boolean
        Options_Last_A(0) = True
        Dim Prompt_Last_A As String = StringTable.GetString(24653)
        ' The current value is read through a new getter call, while the answer is written to
        ' Last_Status_A fetched on the line above.
        Status = LastStatusReaderA.GetValue(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn()))
        ' The prompt text joins the string-table text, the current flag formatted, and the suffix
        ' shared by all four prompts.
        LastStatusWriterA.SetValue(Last_Status_A, StatusPrompt.Ask(Options_Last_A, TextFormatter2.Join(Prompt_Last_A, BooleanFormatter.Format(Status), StringTable.GetString(32687))))

        Dim Last_Status_B As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())
        Dim Options_Last_B(1) As Boolean
        Options_Last_B(0) = True
        Dim Prompt_Last_B As String = StringTable.GetString(32640)
        Status = LastStatusReaderB.GetValue(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn()))
        LastStatusWriterB.SetValue(Last_Status_B, StatusPrompt.Ask(Options_Last_B, TextFormatter2.Join(Prompt_Last_B, BooleanFormatter.Format(Status), StringTable.GetString(32687))))

        Dim Last_Insert_CAD As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())
        Dim Options_Insert(1) As Boolean
        Options_Insert(0) = True
        Dim Prompt_Insert As String = StringTable.GetString(32677)
        ' The insert follows the same pattern: it reads through a new getter call and writes to
        ' the instance captured before it.
        Status = InsertStatusReader.GetValue(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn()))
        InsertStatusWriter.SetValue(Last_Insert_CAD, StatusPrompt.Ask(Options_Insert, TextFormatter2.Join(Prompt_Insert, BooleanFormatter.Format(Status), StringTable.GetString(32687))))

        Dim Current_Bottom As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetPlugIn())
        Dim Options_Bottom(1) As Boolean
        Options_Bottom(0) = True
        Dim Prompt_Bottom As String = StringTable.GetString(32749)
        Status = BottomStatusReader.GetValue(SingletonHolder535.GetBottom(SingletonHolder455.GetPlugIn()))
        ' The bottom status is the last of the four to be asked.
        BottomStatusWriter.SetValue(Current_Bottom, StatusPrompt.Ask(Options_Bottom, TextFormatter2.Join(Prompt_Bottom, BooleanFormatter.Format(Status), StringTable.GetString(32687))))

        Return Result.Success
    End Function
End Class
End Namespace
