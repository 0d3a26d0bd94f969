' Lets the user switch boolean options on the current insert and last from the command line. After
' the sign-in, command-run and CAD-file guards, it asks for one insert option first. If that
' option reads off afterwards, the command ends with Success. Otherwise it asks for two more
' insert options and one last option in a fixed order. Each prompt is seeded with the current
' value, and the answer is written back.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input.Custom
Imports Rhino.Geometry
Imports Rhino.DocObjects
Namespace BrariRex
Public Class ChangeInsertParameterization
    Inherits Command

    Private Shared _instance As ChangeInsertParameterization
    Public Sub New()
        _instance = Me
    End Sub

    ''' <summary>The only instance of this command.</summary>
    Public Shared ReadOnly Property Instance() As ChangeInsertParameterization
        Get
            Return _instance
        End Get
    End Property

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "ChangeInsertParameterization"
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
        If Not SingletonHolder471.IsSignedIn(SingletonHolder455.GetPlugIn()) Then
            SingletonHolder472.ShowSignInWarning(SingletonHolder455.GetPlugIn())
            Return Result.Failure
        End If
        ' A nonzero result from the Run call ends the command with Success, before the UI setup
        ' and the CAD-file check.
        If SingletonHolder574.Run(SingletonHolder573.GetCommands(SingletonHolder455.GetPlugIn()), StringTable.GetString(26120), False) <> 0 Then
            Return Result.Success
        End If
        SingletonHolder473.SetTaskDialogMode(SingletonHolder455.GetPlugIn(), False)
        SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetPlugIn().m_UserControl), True)
        If SingletonHolder477.IsMissing(SingletonHolder476.GetCadFile(SingletonHolder455.GetPlugIn())) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(26141), MsgBoxStyle.OkOnly, StringTable.GetString(26027))
            Return Result.Failure
        End If

        Dim Last_Insert_CAD As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())
        Dim Edited_Insert As Insert
        Dim Value As Boolean

        Edited_Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())
        Value = InsertOptionReaderA.GetValue(Edited_Insert)
        ' Value seeds the prompt and is written back afterwards; the prompt's own return value is
        ' never examined.
        PromptReader.GetBool(StringTable.GetString(32432), False, StringTable.GetString(32415), StringTable.GetString(30551), Value)
        InsertOptionWriterA.SetValue(Edited_Insert, Value)
        ' The option is read again through the getter rather than from Edited_Insert, and only a
        ' True reading offers the remaining three prompts.
        If Not InsertOptionReaderA.GetValue(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())) Then
            Return Result.Success
        End If

        ' From here on, writes go to the insert fetched at the start of the command.
        Edited_Insert = Last_Insert_CAD
        Value = InsertOptionReaderB.GetValue(Edited_Insert)
        PromptReader.GetBool(StringTable.GetString(30379), False, StringTable.GetString(32415), StringTable.GetString(30551), Value)
        InsertOptionWriterB.SetValue(Edited_Insert, Value)

        Edited_Insert = Last_Insert_CAD
        Value = InsertOptionReaderC.GetValue(Edited_Insert)
        PromptReader.GetBool(StringTable.GetString(30358), False, StringTable.GetString(32415), StringTable.GetString(30551), Value)
        InsertOptionWriterC.SetValue(Edited_Insert, Value)

        ' The last option is read through FlagSettingsReader but written through LastOptionWriter.
        Dim Current_Last As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())
        Value = FlagSettingsReader.GetValue(Current_Last)
        PromptReader.GetBool(StringTable.GetString(30399), False, StringTable.GetString(32415), StringTable.GetString(30551), Value)
        LastOptionWriter.SetValue(Current_Last, Value)

        Return Result.Success
    End Function
End Class

End Namespace
