' Lets the user edit the stored parameters of the plug-in's current insert from the command line,
' either its main body or its channel. RunCommand first checks whether the plug-in is enabled and
' whether the document settings are blocked. It then validates the insert and the current part
' before asking which kind of feature to edit. Each edit loop rebuilds its option prompt from the
' insert on every pass, so a value written by one pick shows up in the next prompt. All writes go
' straight into the Insert object the plug-in holds.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Collections
Namespace BrariRex
    ''' <summary>
    ''' The fixed Guid gives Rhino a stable identity for this command, and the ScriptRunner style is
    ''' the RhinoCommon flag for commands that run scripts.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("109c10bd-5093-48fc-89f5-a68c90fc5568")>
    <CommandStyle(Style.ScriptRunner)>
    Public Class AdjustOrthoticFeature
        Inherits Command
        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a reference in a static property.
            _instance = Me
        End Sub

        ''' <summary>
        ''' Set by the constructor, so it is Nothing until Rhino has created the command.
        ''' </summary>
        Private Shared _instance As AdjustOrthoticFeature
        Public Shared ReadOnly Property Instance() As AdjustOrthoticFeature
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                ' The name is looked up in StringTable on every access rather than held as a
                ' literal.
                Return StringTable.GetString(20250)
            End Get
        End Property

        ''' <summary>
        ''' Returns Failure when the plug-in is disabled, after closing it, or when the document
        ''' settings are blocked. Once a feature type has been chosen, it returns Success whether or
        ''' not anything changed.
        ''' </summary>
        Protected Overrides Function RunCommand(doc As Rhino.RhinoDoc, mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
            Dim PP_CommandResult As Result
            ' A disabled plug-in is closed and the command stops before any prompt is shown.
            If SingletonHolder471.IsEnabled(SingletonHolder455.GetPlugIn()) = False Then
                SingletonHolder472.Close(SingletonHolder455.GetPlugIn())
                PP_CommandResult = Result.Failure
            Else
                ' These two calls run before the block check, so they take effect even when the
                ' command then stops with a message.
                SingletonHolder473.SetLastRunWasActivate(SingletonHolder455.GetPlugIn(), False)
                SingletonHolder475.SetState(SingletonHolder474.GetHost(SingletonHolder455.GetPlugIn().m_UserControl), True)

                If SingletonHolder477.IsBlocked(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) Then
                    MsgBox(StringTable.GetString(19235), MsgBoxStyle.OkOnly, StringTable.GetString(19229))
                    PP_CommandResult = Result.Failure
                Else
                    ' Each object is fetched once, and both edit loops below read from and write
                    ' to this same Insert reference.
                    Dim PP_Insert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())
                    Dim PP_CurrentPart As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())
                    Dim PP_CurrentDocumentSettings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())

                    ' An invalid insert or a failed check on the current part shows a message, and
                    ' no prompt follows.
                    If InsertCheck.IsValid(PP_Insert) = False Then
                        MsgBox(StringTable.GetString(18947), MsgBoxStyle.OkOnly, StringTable.GetString(19229))
                    ElseIf SubDEnabledCheck.Check(PP_CurrentPart) = False Then
                        MsgBox(StringTable.GetString(18919), MsgBoxStyle.OkOnly, Nothing)
                    Else
                        ' Three choices are offered, but only the first and third have branches
                        ' below. Choosing the second, or any other value Choose returns, skips
                        ' both loops.
                        Dim PP_OrthoticTypes As String() = {StringTable.GetString(18532), StringTable.GetString(18559), StringTable.GetString(18550)}
                        Dim PP_OrthoticType As String = ChoicePrompt.Choose(PP_OrthoticTypes, StringTable.GetString(18511), StringTable.GetString(18352))

                        If PP_OrthoticType = StringTable.GetString(18532) Then
                            ' The movement amount is kept across loop passes and starts from table
                            ' entry 13. Each accepted number becomes the default offered by the
                            ' next movement prompt.
                            Dim PP_OrthoticMove As Double = DataTables.GetDouble(13)
                            Do
                                ' Built anew on every pass, so each toggle and number starts from
                                ' the insert's current stored value rather than from the previous
                                ' prompt.
                                Dim PP_OrthoticOptions As New Rhino.Input.Custom.GetOption()
                                PP_OrthoticOptions.SetCommandPrompt(StringTable.GetString(18307))
                                PP_OrthoticOptions.AcceptNothing(True)
                                Dim PP_ShowOrthotic As New Rhino.Input.Custom.OptionToggle(InsertVisibleReader.Read(PP_Insert), StringTable.GetString(18406), StringTable.GetString(18422))
                                PP_OrthoticOptions.AddOptionToggle(StringTable.GetString(18378), PP_ShowOrthotic)
                                ' Values are taken as stored. Any later option pick writes the
                                ' value back, even for fields the user left alone, so their
                                ' stored precision is kept.
                                Dim PP_Width As New Rhino.Input.Custom.OptionDouble(InsertWidthReader.Read(PP_Insert))
                                PP_OrthoticOptions.AddOptionDouble(StringTable.GetString(18370), PP_Width)
                                Dim PP_Length As New Rhino.Input.Custom.OptionDouble(InsertLengthReader.Read(PP_Insert))
                                PP_OrthoticOptions.AddOptionDouble(StringTable.GetString(18372), PP_Length)
                                Dim PP_Height As New Rhino.Input.Custom.OptionDouble(InsertHeightReader.Read(PP_Insert))
                                PP_OrthoticOptions.AddOptionDouble(StringTable.GetString(18399), PP_Height)
                                Dim PP_DistancetoArch As New Rhino.Input.Custom.OptionDouble(InsertXDistanceReader.Read(PP_Insert))
                                PP_OrthoticOptions.AddOptionDouble(StringTable.GetString(18211), PP_DistancetoArch)
                                Dim PP_ZDistancetoArch As New Rhino.Input.Custom.OptionDouble(InsertZDistanceReader.Read(PP_Insert))
                                PP_OrthoticOptions.AddOptionDouble(StringTable.GetString(18237), PP_ZDistancetoArch)
                                ' A plain option with no stored value. Its index is compared with
                                ' the picked option's index to tell a movement request apart from
                                ' a field edit.
                                Dim PP_Movement As Integer = PP_OrthoticOptions.AddOption(StringTable.GetString(18193))

                                Dim PP_OrthoticResult As Rhino.Input.GetResult = PP_OrthoticOptions.Get()
                                ' A non-Success command result, such as from Escape, ends the loop
                                ' before the get result is looked at.
                                If PP_OrthoticOptions.CommandResult() <> Result.Success Then
                                    Exit Do
                                End If

                                If PP_OrthoticResult = Rhino.Input.GetResult.Option Then
                                    ' A movement pick scales the dimensions. Any other pick copies
                                    ' the prompt's values into the insert.
                                    If PP_OrthoticOptions.Option().Index = PP_Movement Then
                                        Dim PP_MoveOrthotic As New Rhino.Input.Custom.GetNumber()
                                        PP_MoveOrthotic.SetCommandPrompt(StringTable.GetString(18297))
                                        PP_MoveOrthotic.SetDefaultNumber(PP_OrthoticMove)
                                        If PP_MoveOrthotic.Get() = Rhino.Input.GetResult.Number Then
                                            PP_OrthoticMove = PP_MoveOrthotic.Number()
                                            ' Width, length and height are each multiplied by the
                                            ' same factor k + m/d. Here k is table entry 21, d is
                                            ' entry 0 and m is the number just entered. For
                                            ' illustration, k of 2, d of 4 and m of 2 give a
                                            ' factor of 2.5, so a stored width of 10 becomes 25.
                                            ' Each line reads the currently stored value, so
                                            ' repeated movements compound.
                                            InsertWidthWriter.Write(PP_Insert, InsertWidthReader.Read(PP_Insert) * (DataTables.GetDouble(21) + PP_OrthoticMove / DataTables.GetDouble(0)))
                                            InsertLengthWriter.Write(PP_Insert, InsertLengthReader.Read(PP_Insert) * (DataTables.GetDouble(21) + PP_OrthoticMove / DataTables.GetDouble(0)))
                                            InsertHeightWriter.Write(PP_Insert, InsertHeightReader.Read(PP_Insert) * (DataTables.GetDouble(21) + PP_OrthoticMove / DataTables.GetDouble(0)))
                                        End If
                                        ' Reached whether or not a number was entered, so
                                        ' cancelling the number prompt still writes back the
                                        ' distances and the visibility as this pass's prompt held
                                        ' them.
                                        InsertXDistanceWriter.Write(PP_Insert, PP_DistancetoArch.CurrentValue)
                                        InsertZDistanceWriter.Write(PP_Insert, PP_ZDistancetoArch.CurrentValue)

                                        InsertVisibleWriter.Write(PP_Insert, PP_ShowOrthotic.CurrentValue)
                                    Else
                                        ' All six fields are written from the prompt, so picking
                                        ' any one option also rewrites the other five with the
                                        ' values they had at the top of this pass.
                                        InsertVisibleWriter.Write(PP_Insert, PP_ShowOrthotic.CurrentValue)
                                        InsertWidthWriter.Write(PP_Insert, PP_Width.CurrentValue)
                                        InsertLengthWriter.Write(PP_Insert, PP_Length.CurrentValue)
                                        InsertHeightWriter.Write(PP_Insert, PP_Height.CurrentValue)
                                        InsertXDistanceWriter.Write(PP_Insert, PP_DistancetoArch.CurrentValue)
                                        InsertZDistanceWriter.Write(PP_Insert, PP_ZDistancetoArch.CurrentValue)
                                    End If
                                ElseIf PP_OrthoticResult = Rhino.Input.GetResult.[Nothing] Then
                                    ' Enter with no input, which AcceptNothing allows, and Cancel
                                    ' both end the loop. Any other get result goes round again
                                    ' with a fresh prompt.
                                    Exit Do
                                ElseIf PP_OrthoticResult = Rhino.Input.GetResult.Cancel Then
                                    Exit Do
                                End If
                            Loop
                        ElseIf PP_OrthoticType = StringTable.GetString(18550) Then
                            ' The channel loop follows the same pattern, but has no movement step.
                            ' Any option pick writes all five channel fields back, as stored.
                            Do
                                ' The channel loop reads visibility, the two form factors, depth
                                ' and width through the channel readers on the same Insert, and
                                ' rebuilds them on each pass.
                                Dim PP_OrthoticChannelOptions As New Rhino.Input.Custom.GetOption()
                                PP_OrthoticChannelOptions.SetCommandPrompt(StringTable.GetString(18257))
                                PP_OrthoticChannelOptions.AcceptNothing(True)
                                Dim PP_ShowOrthoticChannel As New Rhino.Input.Custom.OptionToggle(ChannelVisibleReader.Read(PP_Insert), StringTable.GetString(18406), StringTable.GetString(18422))
                                PP_OrthoticChannelOptions.AddOptionToggle(StringTable.GetString(18378), PP_ShowOrthoticChannel)
                                Dim PP_LeftFormFactor As New Rhino.Input.Custom.OptionDouble(LeftFormFactorReader.Read(PP_Insert))
                                PP_OrthoticChannelOptions.AddOptionDouble(StringTable.GetString(18063), PP_LeftFormFactor)
                                Dim PP_RightFormFactor As New Rhino.Input.Custom.OptionDouble(RightFormFactorReader.Read(PP_Insert))
                                PP_OrthoticChannelOptions.AddOptionDouble(StringTable.GetString(18069), PP_RightFormFactor)
                                Dim PP_Depth As New Rhino.Input.Custom.OptionDouble(ChannelDepthReader.Read(PP_Insert))
                                PP_OrthoticChannelOptions.AddOptionDouble(StringTable.GetString(18399), PP_Depth)
                                Dim PP_ChannelWidth As New Rhino.Input.Custom.OptionDouble(ChannelWidthReader.Read(PP_Insert))
                                PP_OrthoticChannelOptions.AddOptionDouble(StringTable.GetString(18165), PP_ChannelWidth)

                                Dim PP_OrthoticChannelResult As Rhino.Input.GetResult = PP_OrthoticChannelOptions.Get()
                                If PP_OrthoticChannelOptions.CommandResult() <> Result.Success Then
                                    Exit Do
                                End If

                                If PP_OrthoticChannelResult = Rhino.Input.GetResult.Option Then
                                    ChannelVisibleWriter.Write(PP_Insert, PP_ShowOrthoticChannel.CurrentValue)
                                    LeftFormFactorWriter.Write(PP_Insert, PP_LeftFormFactor.CurrentValue)
                                    RightFormFactorWriter.Write(PP_Insert, PP_RightFormFactor.CurrentValue)
                                    ChannelDepthWriter.Write(PP_Insert, PP_Depth.CurrentValue)
                                    ChannelWidthWriter.Write(PP_Insert, PP_ChannelWidth.CurrentValue)
                                ElseIf PP_OrthoticChannelResult = Rhino.Input.GetResult.[Nothing] Then
                                    ' As in the first loop, Enter with no input or Cancel ends the
                                    ' channel loop, and other results repeat it.
                                    Exit Do
                                ElseIf PP_OrthoticChannelResult = Rhino.Input.GetResult.Cancel Then
                                    Exit Do
                                End If
                            Loop
                        End If
                        ' Set after either loop has finished, so leaving a loop by Enter, Cancel
                        ' or Escape still yields Success.
                        PP_CommandResult = Result.Success
                    End If
                End If
            End If
            Return PP_CommandResult
        End Function

    End Class
End Namespace
